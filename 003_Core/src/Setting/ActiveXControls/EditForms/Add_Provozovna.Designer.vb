Imports Core.UITools
Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Provozovna
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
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
    Friend WithEvents ChkStejnaAdresa As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CboStat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents FrmClenKomise_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.FrmClenKomise_Fill_Panel = New System.Windows.Forms.Panel
        Me.CboStat = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChkStejnaAdresa = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtWww = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMobil = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtFax = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.txtTelefon = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtKraj = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtOkres = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtMesto = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtUlice = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtPsc = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.FrmClenKomise_Fill_Panel.SuspendLayout()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkStejnaAdresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(427, 410)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:1659#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(341, 410)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:1658#>"
        Me.BtnOK.Text = "Uložit"
        '
        'FrmClenKomise_Fill_Panel
        '
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.CboStat)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.ChkStejnaAdresa)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtWww)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtEmail)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtMobil)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtFax)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtTelefon)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.TxtKraj)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.TxtOkres)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.TxtMesto)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.TxtUlice)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.TxtPsc)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.Label10)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.Label12)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.Label8)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.Label2)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.txtCislo)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.FrmClenKomise_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.FrmClenKomise_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmClenKomise_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmClenKomise_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.FrmClenKomise_Fill_Panel.Name = "FrmClenKomise_Fill_Panel"
        Me.FrmClenKomise_Fill_Panel.Size = New System.Drawing.Size(517, 444)
        Me.InboxControlStyler1.SetStyleSettings(Me.FrmClenKomise_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.Default))
        Me.FrmClenKomise_Fill_Panel.TabIndex = 0
        '
        'CboStat
        '
        Me.CboStat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboStat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboStat.Location = New System.Drawing.Point(125, 231)
        Me.CboStat.Name = "CboStat"
        Me.CboStat.Size = New System.Drawing.Size(376, 19)
        Me.CboStat.TabIndex = 482
        '
        'ChkStejnaAdresa
        '
        Me.ChkStejnaAdresa.Location = New System.Drawing.Point(125, 81)
        Me.ChkStejnaAdresa.Name = "ChkStejnaAdresa"
        Me.ChkStejnaAdresa.Size = New System.Drawing.Size(280, 20)
        Me.ChkStejnaAdresa.TabIndex = 448
        Me.ChkStejnaAdresa.Tag = "<LS:1646#>"
        Me.ChkStejnaAdresa.Text = "Adresa této provozovny je stejná jako adresa sídla"
        '
        'UltraLabel6
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance5
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel6.Location = New System.Drawing.Point(27, 232)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel6.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel6.TabIndex = 446
        Me.UltraLabel6.Tag = "<LS:1652#>"
        Me.UltraLabel6.Text = "Stát :"
        '
        'txtWww
        '
        Me.txtWww.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWww.Location = New System.Drawing.Point(125, 348)
        Me.txtWww.MaxLength = 255
        Me.txtWww.Name = "txtWww"
        Me.txtWww.Size = New System.Drawing.Size(376, 19)
        Me.txtWww.TabIndex = 445
        '
        'UltraLabel5
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance13
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel5.Location = New System.Drawing.Point(27, 348)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel5.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel5.TabIndex = 444
        Me.UltraLabel5.Tag = "<LS:1657#>"
        Me.UltraLabel5.Text = "www :"
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmail.Location = New System.Drawing.Point(125, 327)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(376, 19)
        Me.txtEmail.TabIndex = 443
        '
        'UltraLabel4
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance10
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel4.Location = New System.Drawing.Point(27, 327)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel4.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel4.TabIndex = 442
        Me.UltraLabel4.Tag = "<LS:1656#>"
        Me.UltraLabel4.Text = "E-mail :"
        '
        'txtMobil
        '
        Me.txtMobil.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMobil.Location = New System.Drawing.Point(125, 306)
        Me.txtMobil.MaxLength = 255
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(376, 19)
        Me.txtMobil.TabIndex = 441
        '
        'UltraLabel3
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance6
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(27, 306)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel3.TabIndex = 440
        Me.UltraLabel3.Tag = "<LS:1655#>"
        Me.UltraLabel3.Text = "Mobil :"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFax.Location = New System.Drawing.Point(125, 285)
        Me.txtFax.MaxLength = 255
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(376, 19)
        Me.txtFax.TabIndex = 439
        '
        'UltraLabel7
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.UltraLabel7.Appearance = Appearance11
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel7.Location = New System.Drawing.Point(27, 285)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel7.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel7.TabIndex = 438
        Me.UltraLabel7.Tag = "<LS:1654#>"
        Me.UltraLabel7.Text = "Fax :"
        '
        'txtTelefon
        '
        Me.txtTelefon.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTelefon.Location = New System.Drawing.Point(125, 264)
        Me.txtTelefon.MaxLength = 255
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(376, 19)
        Me.txtTelefon.TabIndex = 437
        '
        'UltraLabel8
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel8.Appearance = Appearance3
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel8.Location = New System.Drawing.Point(27, 264)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel8.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel8.TabIndex = 436
        Me.UltraLabel8.Tag = "<LS:1653#>"
        Me.UltraLabel8.Text = "Telefon :"
        '
        'TxtKraj
        '
        Me.TxtKraj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtKraj.Location = New System.Drawing.Point(125, 211)
        Me.TxtKraj.Name = "TxtKraj"
        Me.TxtKraj.Size = New System.Drawing.Size(376, 19)
        Me.TxtKraj.TabIndex = 431
        Me.TxtKraj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtOkres
        '
        Me.TxtOkres.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtOkres.Location = New System.Drawing.Point(125, 191)
        Me.TxtOkres.MaxLength = 255
        Me.TxtOkres.Name = "TxtOkres"
        Me.TxtOkres.Size = New System.Drawing.Size(376, 19)
        Me.TxtOkres.TabIndex = 430
        '
        'TxtMesto
        '
        Me.TxtMesto.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtMesto.Location = New System.Drawing.Point(125, 171)
        Me.TxtMesto.MaxLength = 255
        Me.TxtMesto.Name = "TxtMesto"
        Me.TxtMesto.Size = New System.Drawing.Size(376, 19)
        Me.TxtMesto.TabIndex = 429
        '
        'TxtUlice
        '
        Me.TxtUlice.AcceptsReturn = True
        Me.TxtUlice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtUlice.Location = New System.Drawing.Point(125, 107)
        Me.TxtUlice.MaxLength = 150
        Me.TxtUlice.Multiline = True
        Me.TxtUlice.Name = "TxtUlice"
        Me.TxtUlice.Size = New System.Drawing.Size(376, 42)
        Me.TxtUlice.TabIndex = 435
        '
        'TxtPsc
        '
        Me.TxtPsc.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPsc.Location = New System.Drawing.Point(125, 151)
        Me.TxtPsc.MaxLength = 50
        Me.TxtPsc.Name = "TxtPsc"
        Me.TxtPsc.Size = New System.Drawing.Size(66, 19)
        Me.TxtPsc.TabIndex = 428
        '
        'Label10
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance2
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(27, 191)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(96, 18)
        Me.Label10.TabIndex = 424
        Me.Label10.Tag = "<LS:1650#>"
        Me.Label10.Text = "Okres :"
        '
        'Label12
        '
        Appearance20.TextHAlignAsString = "Right"
        Me.Label12.Appearance = Appearance20
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(27, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 423
        Me.Label12.Tag = "<LS:1651#>"
        Me.Label12.Text = "Kraj :"
        '
        'Label8
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance4
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(27, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 425
        Me.Label8.Tag = "<LS:1648#>"
        Me.Label8.Text = "PSČ :"
        '
        'Label2
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance12
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(27, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 40)
        Me.Label2.TabIndex = 427
        Me.Label2.Tag = "<LS:1647#>"
        Me.Label2.Text = "Ulice :"
        '
        'Label3
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance17
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(27, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.TabIndex = 426
        Me.Label3.Tag = "<LS:1649#>"
        Me.Label3.Text = "Město :"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(125, 29)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(376, 21)
        Me.txtNazev.TabIndex = 280
        '
        'UltraLabel2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(9, 33)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(114, 20)
        Me.UltraLabel2.TabIndex = 279
        Me.UltraLabel2.Tag = "<LS:1645#>"
        Me.UltraLabel2.Text = "Název provozovny :"
        '
        'txtCislo
        '
        Me.txtCislo.Location = New System.Drawing.Point(125, 8)
        Me.txtCislo.Name = "txtCislo"
        Me.txtCislo.Size = New System.Drawing.Size(43, 21)
        Me.txtCislo.TabIndex = 278
        '
        'UltraLabel1
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(9, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(114, 20)
        Me.UltraLabel1.TabIndex = 277
        Me.UltraLabel1.Tag = "<LS:1644#>"
        Me.UltraLabel1.Text = "Číslo provozovny :"
        '
        'Add_Provozovna
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(517, 444)
        Me.Controls.Add(Me.FrmClenKomise_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Provozovna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.Default))
        Me.Text = "Provozovna"
        Me.FrmClenKomise_Fill_Panel.ResumeLayout(False)
        Me.FrmClenKomise_Fill_Panel.PerformLayout()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkStejnaAdresa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
