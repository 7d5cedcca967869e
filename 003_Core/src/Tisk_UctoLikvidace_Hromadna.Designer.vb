Partial Class Tisk_UctoLikvidace_Hromadna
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

    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboTiskarna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboDokument As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboKvalita As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboZdrojPapiru As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_Kopie As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents BtnTisk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnNahled As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnSeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboUCTRok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboUCTMesic As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptPrijateDoklady As System.Windows.Forms.RadioButton
    Friend WithEvents OptVydaneDoklady As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboDruhDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkInterniCislo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents TxtICisloOd As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtICisloDo As Infragistics.Win.UltraWinEditors.UltraTextEditor

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tisk_UctoLikvidace_Hromadna))
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtICisloDo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtICisloOd = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChkInterniCislo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboDruhDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.OptVydaneDoklady = New System.Windows.Forms.RadioButton()
        Me.OptPrijateDoklady = New System.Windows.Forms.RadioButton()
        Me.CboUCTRok = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CboUCTMesic = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSeting = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboDokument = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Kopie = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CboTiskarna = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboKvalita = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboZdrojPapiru = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnTisk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnNahled = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.TxtICisloDo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtICisloOd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDruhDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboUCTMesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.CboKvalita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZdrojPapiru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtICisloDo)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtICisloOd)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkInterniCislo)
        Me.UltraTabPageControl1.Controls.Add(Me.CboDruhDokladu)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.OptVydaneDoklady)
        Me.UltraTabPageControl1.Controls.Add(Me.OptPrijateDoklady)
        Me.UltraTabPageControl1.Controls.Add(Me.CboUCTRok)
        Me.UltraTabPageControl1.Controls.Add(Me.CboUCTMesic)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSeting)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.CboDokument)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Kopie)
        Me.UltraTabPageControl1.Controls.Add(Me.CboTiskarna)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(452, 232)
        '
        'Label9
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance1
        Me.Label9.Location = New System.Drawing.Point(232, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 18)
        Me.Label9.TabIndex = 357
        Me.Label9.Tag = "<LS:459#>"
        Me.Label9.Text = "do :"
        '
        'TxtICisloDo
        '
        Me.TxtICisloDo.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.TxtICisloDo.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.TxtICisloDo.Location = New System.Drawing.Point(262, 136)
        Me.TxtICisloDo.Name = "TxtICisloDo"
        Me.TxtICisloDo.Size = New System.Drawing.Size(114, 19)
        Me.TxtICisloDo.TabIndex = 356
        '
        'TxtICisloOd
        '
        Me.TxtICisloOd.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.TxtICisloOd.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.TxtICisloOd.Location = New System.Drawing.Point(116, 136)
        Me.TxtICisloOd.Name = "TxtICisloOd"
        Me.TxtICisloOd.Size = New System.Drawing.Size(114, 19)
        Me.TxtICisloOd.TabIndex = 355
        '
        'ChkInterniCislo
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.ChkInterniCislo.Appearance = Appearance2
        Me.ChkInterniCislo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInterniCislo.Location = New System.Drawing.Point(6, 136)
        Me.ChkInterniCislo.Name = "ChkInterniCislo"
        Me.ChkInterniCislo.Size = New System.Drawing.Size(108, 22)
        Me.ChkInterniCislo.TabIndex = 354
        Me.ChkInterniCislo.Tag = "<LS:458#>"
        Me.ChkInterniCislo.Text = "Interní číslo od :"
        '
        'CboDruhDokladu
        '
        Me.CboDruhDokladu.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboDruhDokladu.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboDruhDokladu.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboDruhDokladu.Location = New System.Drawing.Point(116, 70)
        Me.CboDruhDokladu.Name = "CboDruhDokladu"
        Me.CboDruhDokladu.Size = New System.Drawing.Size(258, 19)
        Me.CboDruhDokladu.TabIndex = 353
        '
        'Label8
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance3
        Me.Label8.Location = New System.Drawing.Point(8, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 18)
        Me.Label8.TabIndex = 352
        Me.Label8.Tag = "<LS:455#>"
        Me.Label8.Text = "Druh dokladu :"
        '
        'OptVydaneDoklady
        '
        Me.OptVydaneDoklady.Location = New System.Drawing.Point(118, 50)
        Me.OptVydaneDoklady.Name = "OptVydaneDoklady"
        Me.OptVydaneDoklady.Size = New System.Drawing.Size(256, 18)
        Me.OptVydaneDoklady.TabIndex = 351
        Me.OptVydaneDoklady.Tag = "<LS:454#>"
        Me.OptVydaneDoklady.Text = "Vydané doklady"
        '
        'OptPrijateDoklady
        '
        Me.OptPrijateDoklady.Checked = True
        Me.OptPrijateDoklady.Location = New System.Drawing.Point(118, 28)
        Me.OptPrijateDoklady.Name = "OptPrijateDoklady"
        Me.OptPrijateDoklady.Size = New System.Drawing.Size(256, 18)
        Me.OptPrijateDoklady.TabIndex = 350
        Me.OptPrijateDoklady.TabStop = True
        Me.OptPrijateDoklady.Tag = "<LS:453#>"
        Me.OptPrijateDoklady.Text = "Přijaté doklady"
        '
        'CboUCTRok
        '
        Me.CboUCTRok.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboUCTRok.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboUCTRok.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboUCTRok.Location = New System.Drawing.Point(116, 94)
        Me.CboUCTRok.Name = "CboUCTRok"
        Me.CboUCTRok.Size = New System.Drawing.Size(56, 19)
        Me.CboUCTRok.TabIndex = 348
        '
        'CboUCTMesic
        '
        Me.CboUCTMesic.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboUCTMesic.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboUCTMesic.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboUCTMesic.Location = New System.Drawing.Point(116, 114)
        Me.CboUCTMesic.Name = "CboUCTMesic"
        Me.CboUCTMesic.Size = New System.Drawing.Size(260, 19)
        Me.CboUCTMesic.TabIndex = 347
        '
        'Label6
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance4
        Me.Label6.Location = New System.Drawing.Point(6, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 18)
        Me.Label6.TabIndex = 345
        Me.Label6.Tag = "<LS:456#>"
        Me.Label6.Text = "Účetní rok :"
        '
        'Label7
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance5
        Me.Label7.Location = New System.Drawing.Point(6, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 18)
        Me.Label7.TabIndex = 346
        Me.Label7.Tag = "<LS:457#>"
        Me.Label7.Text = "Účetní měsíc :"
        '
        'BtnSeting
        '
        Me.BtnSeting.Location = New System.Drawing.Point(380, 4)
        Me.BtnSeting.Name = "BtnSeting"
        Me.BtnSeting.Size = New System.Drawing.Size(64, 20)
        Me.BtnSeting.TabIndex = 335
        Me.BtnSeting.Tag = "<LS:452#>"
        Me.BtnSeting.Text = "Nastavení"
        '
        'Label1
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance6
        Me.Label1.Location = New System.Drawing.Point(10, 186)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:460#>"
        Me.Label1.Text = "Tiskárna :"
        '
        'Label3
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance7
        Me.Label3.Location = New System.Drawing.Point(10, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:461#>"
        Me.Label3.Text = "Kopie :"
        '
        'CboDokument
        '
        Me.CboDokument.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboDokument.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboDokument.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboDokument.Location = New System.Drawing.Point(114, 4)
        Me.CboDokument.Name = "CboDokument"
        Me.CboDokument.Size = New System.Drawing.Size(260, 19)
        Me.CboDokument.TabIndex = 251
        '
        'Label2
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance8
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:451#>"
        Me.Label2.Text = "Tiskopis :"
        '
        'nm_Kopie
        '
        Me.nm_Kopie.AutoSize = False
        Me.nm_Kopie.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.nm_Kopie.FormatString = "#0"
        Me.nm_Kopie.Location = New System.Drawing.Point(98, 208)
        Me.nm_Kopie.MaskInput = "nnnn"
        Me.nm_Kopie.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nm_Kopie.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nm_Kopie.Name = "nm_Kopie"
        Me.nm_Kopie.PromptChar = " "c
        Me.nm_Kopie.Size = New System.Drawing.Size(64, 20)
        Me.nm_Kopie.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nm_Kopie.TabIndex = 333
        Me.nm_Kopie.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CboTiskarna
        '
        Me.CboTiskarna.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboTiskarna.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboTiskarna.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboTiskarna.Location = New System.Drawing.Point(98, 184)
        Me.CboTiskarna.Name = "CboTiskarna"
        Me.CboTiskarna.Size = New System.Drawing.Size(210, 19)
        Me.CboTiskarna.TabIndex = 250
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Label5)
        Me.UltraTabPageControl2.Controls.Add(Me.CboKvalita)
        Me.UltraTabPageControl2.Controls.Add(Me.Label4)
        Me.UltraTabPageControl2.Controls.Add(Me.CboZdrojPapiru)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(452, 232)
        '
        'Label5
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance9
        Me.Label5.Location = New System.Drawing.Point(8, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Tag = "<LS:463#>"
        Me.Label5.Text = "Zdroj papíru :"
        '
        'CboKvalita
        '
        Me.CboKvalita.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboKvalita.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboKvalita.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboKvalita.Location = New System.Drawing.Point(142, 4)
        Me.CboKvalita.Name = "CboKvalita"
        Me.CboKvalita.Size = New System.Drawing.Size(270, 19)
        Me.CboKvalita.TabIndex = 252
        '
        'Label4
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance10
        Me.Label4.Location = New System.Drawing.Point(8, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Tag = "<LS:462#>"
        Me.Label4.Text = "Kvalita :"
        '
        'CboZdrojPapiru
        '
        Me.CboZdrojPapiru.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboZdrojPapiru.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboZdrojPapiru.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboZdrojPapiru.Location = New System.Drawing.Point(142, 26)
        Me.CboZdrojPapiru.Name = "CboZdrojPapiru"
        Me.CboZdrojPapiru.Size = New System.Drawing.Size(268, 19)
        Me.CboZdrojPapiru.TabIndex = 253
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(380, 276)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 280
        Me.BtnStorno.Tag = "<LS:466#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnTisk
        '
        Me.BtnTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = resources.GetObject("Appearance11.Image")
        Appearance11.ImageHAlign = CType(1, Infragistics.Win.HAlign)
        Me.BtnTisk.Appearance = Appearance11
        Me.BtnTisk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnTisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTisk.Location = New System.Drawing.Point(194, 276)
        Me.BtnTisk.Name = "BtnTisk"
        Me.BtnTisk.Size = New System.Drawing.Size(88, 28)
        Me.BtnTisk.TabIndex = 281
        Me.BtnTisk.Tag = "<LS:464#>"
        Me.BtnTisk.Text = "Tisk"
        '
        'BtnNahled
        '
        Me.BtnNahled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = resources.GetObject("Appearance12.Image")
        Appearance12.ImageHAlign = CType(1, Infragistics.Win.HAlign)
        Me.BtnNahled.Appearance = Appearance12
        Me.BtnNahled.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnNahled.Location = New System.Drawing.Point(288, 276)
        Me.BtnNahled.Name = "BtnNahled"
        Me.BtnNahled.Size = New System.Drawing.Size(88, 28)
        Me.BtnNahled.TabIndex = 279
        Me.BtnNahled.Tag = "<LS:465#>"
        Me.BtnNahled.Text = "Náhled"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Location = New System.Drawing.Point(10, 8)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(456, 258)
        Me.UltraTabControl1.TabIndex = 334
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:449#>"
        UltraTab1.Text = "Možnosti"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "<LS:450#>"
        UltraTab2.Text = "Nastavení"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(452, 232)
        '
        'Tisk_UctoLikvidace_Hromadna
        '
        Me.AcceptButton = Me.BtnTisk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(476, 313)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnTisk)
        Me.Controls.Add(Me.BtnNahled)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tisk_UctoLikvidace_Hromadna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tisk likvidačních listů"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.TxtICisloDo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtICisloOd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDruhDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboUCTMesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.CboKvalita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZdrojPapiru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
