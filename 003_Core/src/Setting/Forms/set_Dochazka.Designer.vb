Namespace Setting.Forms
Partial Class set_Dochazka
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnRemove = New Infragistics.Win.Misc.UltraButton()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.grd_Prirazene = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.grdDostupne = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btnDeleteAkce = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddAkce = New Infragistics.Win.Misc.UltraButton()
        Me.grdPrirazeneAkce = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.grdDostupneAkce = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.set_Dochazka_Fill_Panel = New System.Windows.Forms.Panel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.txtOsloveni = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.gbJmeno = New Infragistics.Win.Misc.UltraGroupBox()
        Me.TxtRodneCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPrijmeni = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtJmeno = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboTitulZa = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CboTitulPred = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me._set_Dochazka_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._set_Dochazka_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Dochazka_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.grd_Prirazene, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDostupne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.grdPrirazeneAkce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDostupneAkce, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_Dochazka_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtOsloveni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.gbJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbJmeno.SuspendLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl2.Controls.Add(Me.cboStredisko)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(413, 317)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.BtnRemove)
        Me.UltraGroupBox3.Controls.Add(Me.btnAdd)
        Me.UltraGroupBox3.Controls.Add(Me.grd_Prirazene)
        Me.UltraGroupBox3.Controls.Add(Me.grdDostupne)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(3, 56)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(408, 247)
        Me.UltraGroupBox3.TabIndex = 346
        '
        'BtnRemove
        '
        Me.BtnRemove.Location = New System.Drawing.Point(195, 96)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(32, 23)
        Me.BtnRemove.TabIndex = 350
        Me.BtnRemove.Text = "<"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(195, 67)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 349
        Me.btnAdd.Text = ">"
        '
        'grd_Prirazene
        '
        Me.grd_Prirazene.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grd_Prirazene.Dock = System.Windows.Forms.DockStyle.Right
        Me.grd_Prirazene.Location = New System.Drawing.Point(246, 0)
        Me.grd_Prirazene.Name = "grd_Prirazene"
        Me.grd_Prirazene.Size = New System.Drawing.Size(159, 244)
        Me.grd_Prirazene.TabIndex = 347
        Me.grd_Prirazene.Text = "UltraGrid2"
        '
        'grdDostupne
        '
        Me.grdDostupne.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdDostupne.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdDostupne.Location = New System.Drawing.Point(3, 0)
        Me.grdDostupne.Name = "grdDostupne"
        Me.grdDostupne.Size = New System.Drawing.Size(174, 244)
        Me.grdDostupne.TabIndex = 346
        Me.grdDostupne.Text = "UltraGrid1"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(145, 18)
        Me.UltraLabel3.TabIndex = 344
        Me.UltraLabel3.Tag = "<LS:1224#>"
        Me.UltraLabel3.Text = "Dostupné pracovní směny : "
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(249, 30)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel4.TabIndex = 345
        Me.UltraLabel4.Tag = "<LS:1225#>"
        Me.UltraLabel4.Text = "Přiřazené směny :"
        '
        'cboStredisko
        '
        Me.cboStredisko.Location = New System.Drawing.Point(267, 3)
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(144, 21)
        Me.cboStredisko.TabIndex = 343
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Location = New System.Drawing.Point(198, 5)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(67, 19)
        Me.UltraLabel11.TabIndex = 342
        Me.UltraLabel11.Tag = "<LS:1223#>"
        Me.UltraLabel11.Text = "Středisko :"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(413, 317)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(5, 32)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(145, 18)
        Me.UltraLabel5.TabIndex = 349
        Me.UltraLabel5.Tag = "<LS:1226#>"
        Me.UltraLabel5.Text = "Dostupné akce :"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(248, 30)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel6.TabIndex = 350
        Me.UltraLabel6.Tag = "<LS:1227#>"
        Me.UltraLabel6.Text = "Přiřazené akce  :"
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.btnDeleteAkce)
        Me.UltraGroupBox4.Controls.Add(Me.btnAddAkce)
        Me.UltraGroupBox4.Controls.Add(Me.grdPrirazeneAkce)
        Me.UltraGroupBox4.Controls.Add(Me.grdDostupneAkce)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(2, 56)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(408, 247)
        Me.UltraGroupBox4.TabIndex = 351
        '
        'btnDeleteAkce
        '
        Me.btnDeleteAkce.Location = New System.Drawing.Point(195, 96)
        Me.btnDeleteAkce.Name = "btnDeleteAkce"
        Me.btnDeleteAkce.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteAkce.TabIndex = 350
        Me.btnDeleteAkce.Text = "<"
        '
        'btnAddAkce
        '
        Me.btnAddAkce.Location = New System.Drawing.Point(195, 67)
        Me.btnAddAkce.Name = "btnAddAkce"
        Me.btnAddAkce.Size = New System.Drawing.Size(32, 23)
        Me.btnAddAkce.TabIndex = 349
        Me.btnAddAkce.Text = ">"
        '
        'grdPrirazeneAkce
        '
        Me.grdPrirazeneAkce.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdPrirazeneAkce.Dock = System.Windows.Forms.DockStyle.Right
        Me.grdPrirazeneAkce.Location = New System.Drawing.Point(246, 0)
        Me.grdPrirazeneAkce.Name = "grdPrirazeneAkce"
        Me.grdPrirazeneAkce.Size = New System.Drawing.Size(159, 244)
        Me.grdPrirazeneAkce.TabIndex = 347
        Me.grdPrirazeneAkce.Text = "UltraGrid2"
        '
        'grdDostupneAkce
        '
        Me.grdDostupneAkce.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdDostupneAkce.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdDostupneAkce.Location = New System.Drawing.Point(3, 0)
        Me.grdDostupneAkce.Name = "grdDostupneAkce"
        Me.grdDostupneAkce.Size = New System.Drawing.Size(174, 244)
        Me.grdDostupneAkce.TabIndex = 346
        Me.grdDostupneAkce.Text = "UltraGrid1"
        '
        'set_Dochazka_Fill_Panel
        '
        Me.set_Dochazka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.UltraTabControl2)
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.set_Dochazka_Fill_Panel.Controls.Add(Me.gbJmeno)
        Me.set_Dochazka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Dochazka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Dochazka_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.set_Dochazka_Fill_Panel.Name = "set_Dochazka_Fill_Panel"
        Me.set_Dochazka_Fill_Panel.Size = New System.Drawing.Size(793, 502)
        Me.set_Dochazka_Fill_Panel.TabIndex = 0
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(702, 466)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 353
        Me.BtnStorno.Tag = "<LS:1229#>"
        Me.BtnStorno.Text = "Zavřít"
        Me.BtnStorno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(614, 466)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 352
        Me.BtnOK.Tag = "<LS:1228#>"
        Me.BtnOK.Text = "Uložit"
        Me.BtnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.txtOsloveni)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(8, 213)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(339, 51)
        Me.UltraGroupBox1.TabIndex = 350
        Me.UltraGroupBox1.Tag = "<LS:1221#>"
        Me.UltraGroupBox1.Text = "Nastavení docházkového terminálu"
        '
        'txtOsloveni
        '
        Me.txtOsloveni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtOsloveni.Location = New System.Drawing.Point(86, 18)
        Me.txtOsloveni.Name = "txtOsloveni"
        Me.txtOsloveni.Size = New System.Drawing.Size(246, 19)
        Me.txtOsloveni.TabIndex = 263
        Me.txtOsloveni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(6, 19)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(78, 18)
        Me.UltraLabel2.TabIndex = 263
        Me.UltraLabel2.Tag = "<LS:1222#>"
        Me.UltraLabel2.Text = "Oslovení :"
        '
        'UltraTabControl2
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTabControl2.Appearance = Appearance4
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl2.Location = New System.Drawing.Point(369, 87)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl2.Size = New System.Drawing.Size(415, 338)
        Me.UltraTabControl2.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2008
        Me.UltraTabControl2.TabIndex = 351
        Me.UltraTabControl2.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Tag = "<LS:1230#>"
        UltraTab1.Text = "Přiřazené směny"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Tag = "<LS:1231#>"
        UltraTab2.Text = "Přiřazené akce terminálu"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(413, 317)
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Konfigurace docházky"
        Me.AxCaption1.Description = "Zde můžete konfigurovat nastaveni docházky"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Admin_tools_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(793, 75)
        Me.AxCaption1.TabIndex = 350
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
        Me.gbJmeno.Location = New System.Drawing.Point(8, 87)
        Me.gbJmeno.Name = "gbJmeno"
        Me.gbJmeno.Size = New System.Drawing.Size(339, 120)
        Me.gbJmeno.TabIndex = 349
        Me.gbJmeno.Tag = "<LS:1215#>"
        Me.gbJmeno.Text = "Jméno a příjmení uživatele"
        '
        'TxtRodneCislo
        '
        Me.TxtRodneCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtRodneCislo.Location = New System.Drawing.Point(86, 97)
        Me.TxtRodneCislo.Name = "TxtRodneCislo"
        Me.TxtRodneCislo.ReadOnly = True
        Me.TxtRodneCislo.Size = New System.Drawing.Size(170, 19)
        Me.TxtRodneCislo.TabIndex = 250
        Me.TxtRodneCislo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 99)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(78, 18)
        Me.UltraLabel1.TabIndex = 262
        Me.UltraLabel1.Tag = "<LS:1220#>"
        Me.UltraLabel1.Text = "Rodné číslo :"
        '
        'Label6
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance6
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 259
        Me.Label6.Tag = "<LS:1216#>"
        Me.Label6.Text = "Titul :"
        '
        'TxtPrijmeni
        '
        Me.TxtPrijmeni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPrijmeni.Location = New System.Drawing.Point(86, 57)
        Me.TxtPrijmeni.Name = "TxtPrijmeni"
        Me.TxtPrijmeni.ReadOnly = True
        Me.TxtPrijmeni.Size = New System.Drawing.Size(246, 19)
        Me.TxtPrijmeni.TabIndex = 2
        Me.TxtPrijmeni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtJmeno
        '
        Me.TxtJmeno.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtJmeno.Location = New System.Drawing.Point(86, 37)
        Me.TxtJmeno.Name = "TxtJmeno"
        Me.TxtJmeno.ReadOnly = True
        Me.TxtJmeno.Size = New System.Drawing.Size(246, 19)
        Me.TxtJmeno.TabIndex = 1
        Me.TxtJmeno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance5
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 18)
        Me.Label3.TabIndex = 238
        Me.Label3.Tag = "<LS:1218#>"
        Me.Label3.Text = "Příjmení :"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 18)
        Me.Label2.TabIndex = 234
        Me.Label2.Tag = "<LS:1217#>"
        Me.Label2.Text = "Jméno :"
        '
        'CboTitulZa
        '
        Me.CboTitulZa.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Optimized
        Me.CboTitulZa.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CboTitulZa.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulZa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupBorderless
        Me.CboTitulZa.Location = New System.Drawing.Point(86, 77)
        Me.CboTitulZa.MaxDropDownItems = 15
        Me.CboTitulZa.Name = "CboTitulZa"
        Me.CboTitulZa.ReadOnly = True
        Me.CboTitulZa.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulZa.TabIndex = 3
        Me.CboTitulZa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CboTitulPred
        '
        Me.CboTitulPred.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Optimized
        Me.CboTitulPred.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CboTitulPred.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulPred.ButtonStyle = Infragistics.Win.UIElementButtonStyle.PopupBorderless
        Me.CboTitulPred.Location = New System.Drawing.Point(86, 17)
        Me.CboTitulPred.MaxDropDownItems = 15
        Me.CboTitulPred.Name = "CboTitulPred"
        Me.CboTitulPred.ReadOnly = True
        Me.CboTitulPred.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulPred.TabIndex = 0
        Me.CboTitulPred.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance2
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 18)
        Me.Label7.TabIndex = 260
        Me.Label7.Tag = "<LS:1219#>"
        Me.Label7.Text = "Titul za :"
        '
        '_set_Dochazka_Toolbars_Dock_Area_Left
        '
        Me._set_Dochazka_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Dochazka_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Dochazka_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_Dochazka_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Dochazka_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._set_Dochazka_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._set_Dochazka_Toolbars_Dock_Area_Left.Name = "_set_Dochazka_Toolbars_Dock_Area_Left"
        Me._set_Dochazka_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 502)
        Me._set_Dochazka_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        '
        '_set_Dochazka_Toolbars_Dock_Area_Right
        '
        Me._set_Dochazka_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Dochazka_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Dochazka_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_Dochazka_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Dochazka_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._set_Dochazka_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(797, 24)
        Me._set_Dochazka_Toolbars_Dock_Area_Right.Name = "_set_Dochazka_Toolbars_Dock_Area_Right"
        Me._set_Dochazka_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 502)
        Me._set_Dochazka_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Dochazka_Toolbars_Dock_Area_Top
        '
        Me._set_Dochazka_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Dochazka_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Dochazka_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_Dochazka_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Dochazka_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_Dochazka_Toolbars_Dock_Area_Top.Name = "_set_Dochazka_Toolbars_Dock_Area_Top"
        Me._set_Dochazka_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(801, 24)
        Me._set_Dochazka_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Dochazka_Toolbars_Dock_Area_Bottom
        '
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 526)
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.Name = "_set_Dochazka_Toolbars_Dock_Area_Bottom"
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(801, 4)
        Me._set_Dochazka_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'set_Dochazka
        '
        Me.ClientSize = New System.Drawing.Size(801, 530)
        Me.Controls.Add(Me.set_Dochazka_Fill_Panel)
        Me.Controls.Add(Me._set_Dochazka_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_Dochazka_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_Dochazka_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_Dochazka_Toolbars_Dock_Area_Bottom)
        Me.Name = "set_Dochazka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nastavení docházky"
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.grd_Prirazene, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDostupne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.grdPrirazeneAkce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDostupneAkce, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_Dochazka_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtOsloveni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.gbJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbJmeno.ResumeLayout(False)
        Me.gbJmeno.PerformLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents set_Dochazka_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _set_Dochazka_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Dochazka_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Dochazka_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Dochazka_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents gbJmeno As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TxtRodneCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPrijmeni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtJmeno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboTitulZa As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboTitulPred As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtOsloveni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grdDostupne As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grd_Prirazene As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnDeleteAkce As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddAkce As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdPrirazeneAkce As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grdDostupneAkce As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
End Namespace
