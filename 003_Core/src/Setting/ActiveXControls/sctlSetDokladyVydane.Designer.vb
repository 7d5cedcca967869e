Namespace Setting.ActiveXControls
Partial Class sctlSetDokladyVydane
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChkAutoPolozky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkNovaSluzba As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents CboKonstDobropis As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label37 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboKonstFaktura As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label36 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Splatnost As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CboZoakrouh_Celkem As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents CboZoakrouh_Celkem_Typ As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label27 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChkTiskStitek As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkTiskNakList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSavePohledavkyInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSaveBonusPointsInfo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUpdatePrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOpravneniPriZmeneCeny As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkStornoDoklady_BeznaRada As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkZakazatExpedici As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkDUZPAktualni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboDodaciList As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents DT_PocatecniDatumProVytvareniPohledavek As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmeTolerancePoSplatnostiCastka As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label21 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmTolerPoSplatnosti As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_TolUhradPlus As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_TolUhradMinus As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkBlokovatFaktury As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBlokovatVydejky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents cboZpusob As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents cboHodnota As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents grdMeny As IxleZaGrid
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraTabPageControl24 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.grdMeny = New IxleZaGrid()
        Me.cboZpusob = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboHodnota = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkDUZPAktualni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkZakazatExpedici = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkAutoPolozky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOpravneniPriZmeneCeny = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboZoakrouh_Celkem = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkUpdatePrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSaveBonusPointsInfo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label27 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboZoakrouh_Celkem_Typ = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkStornoDoklady_BeznaRada = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSavePohledavkyInfo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label23 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkTiskStitek = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkTiskNakList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nm_Splatnost = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label36 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkNovaSluzba = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboKonstFaktura = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CboKonstDobropis = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label37 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkBlokovatFaktury = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBlokovatVydejky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblMena2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMena1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.DT_PocatecniDatumProVytvareniPohledavek = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmeTolerancePoSplatnostiCastka = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label21 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmTolerPoSplatnosti = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.nm_TolUhradPlus = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_TolUhradMinus = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboDodaciList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        CType(Me.grdMeny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZpusob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHodnota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDUZPAktualni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkZakazatExpedici, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkAutoPolozky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOpravneniPriZmeneCeny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZoakrouh_Celkem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpdatePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaveBonusPointsInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboZoakrouh_Celkem_Typ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStornoDoklady_BeznaRada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSavePohledavkyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkTiskStitek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkTiskNakList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Splatnost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkNovaSluzba, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboKonstFaktura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboKonstDobropis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl24.SuspendLayout()
        CType(Me.chkBlokovatFaktury, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBlokovatVydejky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_PocatecniDatumProVytvareniPohledavek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmeTolerancePoSplatnostiCastka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmTolerPoSplatnosti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_TolUhradPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_TolUhradMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.CboDodaciList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.AutoScroll = True
        Me.UltraTabPageControl6.Controls.Add(Me.CboZoakrouh_Celkem_Typ)
        Me.UltraTabPageControl6.Controls.Add(Me.CboZoakrouh_Celkem)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraPanel1)
        Me.UltraTabPageControl6.Controls.Add(Me.Label27)
        Me.UltraTabPageControl6.Controls.Add(Me.cboZpusob)
        Me.UltraTabPageControl6.Controls.Add(Me.cboHodnota)
        Me.UltraTabPageControl6.Controls.Add(Me.chkDUZPAktualni)
        Me.UltraTabPageControl6.Controls.Add(Me.ChkZakazatExpedici)
        Me.UltraTabPageControl6.Controls.Add(Me.ChkAutoPolozky)
        Me.UltraTabPageControl6.Controls.Add(Me.chkOpravneniPriZmeneCeny)
        Me.UltraTabPageControl6.Controls.Add(Me.chkUpdatePrice)
        Me.UltraTabPageControl6.Controls.Add(Me.chkSaveBonusPointsInfo)
        Me.UltraTabPageControl6.Controls.Add(Me.chkStornoDoklady_BeznaRada)
        Me.UltraTabPageControl6.Controls.Add(Me.chkSavePohledavkyInfo)
        Me.UltraTabPageControl6.Controls.Add(Me.Label23)
        Me.UltraTabPageControl6.Controls.Add(Me.ChkTiskStitek)
        Me.UltraTabPageControl6.Controls.Add(Me.ChkTiskNakList)
        Me.UltraTabPageControl6.Controls.Add(Me.nm_Splatnost)
        Me.UltraTabPageControl6.Controls.Add(Me.Label36)
        Me.UltraTabPageControl6.Controls.Add(Me.ChkNovaSluzba)
        Me.UltraTabPageControl6.Controls.Add(Me.CboKonstFaktura)
        Me.UltraTabPageControl6.Controls.Add(Me.CboKonstDobropis)
        Me.UltraTabPageControl6.Controls.Add(Me.Label37)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(917, 547)
        '
        'UltraPanel1
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.UltraPanel1.Appearance = Appearance1
        Me.UltraPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.grdMeny)
        Me.UltraPanel1.Location = New System.Drawing.Point(278, 341)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(373, 188)
        Me.UltraPanel1.TabIndex = 322
        '
        'grdMeny
        '
        Me.grdMeny.AddButtonText = "Nová položka"
        Me.grdMeny.CommandTimeout = 600000
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Me.grdMeny.DisplayLayout.Appearance = Appearance18
        Me.grdMeny.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdMeny.DisplayLayout.Override.CellPadding = 1
        Me.grdMeny.DisplayLayout.Override.CellSpacing = 0
        Me.grdMeny.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdMeny.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMeny.HoldSelection = True
        Me.grdMeny.iAdapter1 = Nothing
        Me.grdMeny.iAdapter2 = Nothing
        Me.grdMeny.iChildColumn = ""
        Me.grdMeny.iDataSet = Nothing
        Me.grdMeny.iParentColumn = ""
        Me.grdMeny.iQryLevel1 = ""
        Me.grdMeny.iQryLevel2 = ""
        Me.grdMeny.IsSuspended = False
        Me.grdMeny.Location = New System.Drawing.Point(0, 0)
        Me.grdMeny.Name = "grdMeny"
        Me.grdMeny.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.grdMeny.ProgressIndicator = IxleZaGrid.ProgressIndicatorType._Default
        Me.grdMeny.RowIndicatorCondition_Black = -1
        Me.grdMeny.RowIndicatorCondition_Blue = -1
        Me.grdMeny.RowIndicatorCondition_BlueDark = -1
        Me.grdMeny.RowIndicatorCondition_BlueLight = -1
        Me.grdMeny.RowIndicatorCondition_Gray = -1
        Me.grdMeny.RowIndicatorCondition_GrayDark = -1
        Me.grdMeny.RowIndicatorCondition_GrayLight = -1
        Me.grdMeny.RowIndicatorCondition_Green = -1
        Me.grdMeny.RowIndicatorCondition_GreenLight = -1
        Me.grdMeny.RowIndicatorCondition_Red = -1
        Me.grdMeny.RowIndicatorCondition_RedCrimson = -1
        Me.grdMeny.RowIndicatorCondition_RedDark = -1
        Me.grdMeny.RowIndicatorCondition_RedLight = -1
        Me.grdMeny.RowIndicatorCondition_White = -1
        Me.grdMeny.RowIndicatorCondition_Yelow = -1
        Me.grdMeny.RowIndicatorCondition_YelowDark = -1
        Me.grdMeny.RowIndicatorCondition_YelowLight = -1
        Me.grdMeny.RowIndicatorFieldData = ""
        Me.grdMeny.SetDataReadOnly = True
        Me.grdMeny.Size = New System.Drawing.Size(371, 186)
        Me.grdMeny.StyleSetName = "gridstyle1"
        Me.grdMeny.TabIndex = 321
        Me.grdMeny.Text = "Zaokrouhlení pro cizí měny"
        Me.grdMeny.ViewAddButton = False
        '
        'cboZpusob
        '
        Me.cboZpusob.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboZpusob.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.cboZpusob.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboZpusob.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboZpusob.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZpusob.Location = New System.Drawing.Point(722, 390)
        Me.cboZpusob.Name = "cboZpusob"
        Me.cboZpusob.Size = New System.Drawing.Size(165, 19)
        Me.cboZpusob.TabIndex = 319
        Me.cboZpusob.Visible = False
        '
        'cboHodnota
        '
        Me.cboHodnota.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.cboHodnota.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.cboHodnota.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cboHodnota.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cboHodnota.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboHodnota.Location = New System.Drawing.Point(723, 415)
        Me.cboHodnota.Name = "cboHodnota"
        Me.cboHodnota.Size = New System.Drawing.Size(164, 19)
        Me.cboHodnota.TabIndex = 320
        Me.cboHodnota.Visible = False
        '
        'chkDUZPAktualni
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.TextHAlignAsString = "Left"
        Appearance19.TextVAlignAsString = "Middle"
        Me.chkDUZPAktualni.Appearance = Appearance19
        Me.chkDUZPAktualni.BackColor = System.Drawing.Color.Transparent
        Me.chkDUZPAktualni.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDUZPAktualni.Location = New System.Drawing.Point(278, 182)
        Me.chkDUZPAktualni.Name = "chkDUZPAktualni"
        Me.chkDUZPAktualni.Size = New System.Drawing.Size(431, 18)
        Me.chkDUZPAktualni.TabIndex = 317
        Me.chkDUZPAktualni.Tag = ""
        Me.chkDUZPAktualni.Text = "Při vystavení dokladu použít DUZP na den vystavení dokladu (ne podle výdejky)"
        '
        'ChkZakazatExpedici
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.TextHAlignAsString = "Left"
        Appearance21.TextVAlignAsString = "Middle"
        Me.ChkZakazatExpedici.Appearance = Appearance21
        Me.ChkZakazatExpedici.BackColor = System.Drawing.Color.Transparent
        Me.ChkZakazatExpedici.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkZakazatExpedici.Location = New System.Drawing.Point(278, 292)
        Me.ChkZakazatExpedici.Name = "ChkZakazatExpedici"
        Me.ChkZakazatExpedici.Size = New System.Drawing.Size(431, 18)
        Me.ChkZakazatExpedici.TabIndex = 315
        Me.ChkZakazatExpedici.Tag = ""
        Me.ChkZakazatExpedici.Text = "Zakázat systém skladové expedice"
        '
        'ChkAutoPolozky
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.TextHAlignAsString = "Left"
        Appearance20.TextVAlignAsString = "Middle"
        Me.ChkAutoPolozky.Appearance = Appearance20
        Me.ChkAutoPolozky.BackColor = System.Drawing.Color.Transparent
        Me.ChkAutoPolozky.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkAutoPolozky.Location = New System.Drawing.Point(278, 226)
        Me.ChkAutoPolozky.Name = "ChkAutoPolozky"
        Me.ChkAutoPolozky.Size = New System.Drawing.Size(431, 18)
        Me.ChkAutoPolozky.TabIndex = 289
        Me.ChkAutoPolozky.Tag = ""
        Me.ChkAutoPolozky.Text = "Používat automatické položky dokladů"
        '
        'chkOpravneniPriZmeneCeny
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.chkOpravneniPriZmeneCeny.Appearance = Appearance2
        Me.chkOpravneniPriZmeneCeny.BackColor = System.Drawing.Color.Transparent
        Me.chkOpravneniPriZmeneCeny.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOpravneniPriZmeneCeny.Location = New System.Drawing.Point(278, 270)
        Me.chkOpravneniPriZmeneCeny.Name = "chkOpravneniPriZmeneCeny"
        Me.chkOpravneniPriZmeneCeny.Size = New System.Drawing.Size(431, 18)
        Me.chkOpravneniPriZmeneCeny.TabIndex = 314
        Me.chkOpravneniPriZmeneCeny.Tag = ""
        Me.chkOpravneniPriZmeneCeny.Text = "Vyžadovat oprávnění pro úpravy prodejních cen"
        '
        'CboZoakrouh_Celkem
        '
        Me.CboZoakrouh_Celkem.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboZoakrouh_Celkem.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboZoakrouh_Celkem.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboZoakrouh_Celkem.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.CboZoakrouh_Celkem.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboZoakrouh_Celkem.Location = New System.Drawing.Point(278, 316)
        Me.CboZoakrouh_Celkem.Name = "CboZoakrouh_Celkem"
        Me.CboZoakrouh_Celkem.Size = New System.Drawing.Size(186, 19)
        Me.CboZoakrouh_Celkem.TabIndex = 218
        '
        'chkUpdatePrice
        '
        Appearance3.ForeColor = System.Drawing.Color.DeepPink
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.chkUpdatePrice.Appearance = Appearance3
        Me.chkUpdatePrice.Location = New System.Drawing.Point(278, 248)
        Me.chkUpdatePrice.Name = "chkUpdatePrice"
        Me.chkUpdatePrice.Size = New System.Drawing.Size(431, 18)
        Me.chkUpdatePrice.TabIndex = 313
        Me.chkUpdatePrice.Tag = ""
        Me.chkUpdatePrice.Text = "Při vytváření výdejky nabízet aktualizaci prodejní ceny na zákazníka"
        '
        'chkSaveBonusPointsInfo
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Left"
        Appearance4.TextVAlignAsString = "Middle"
        Me.chkSaveBonusPointsInfo.Appearance = Appearance4
        Me.chkSaveBonusPointsInfo.BackColor = System.Drawing.Color.Transparent
        Me.chkSaveBonusPointsInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSaveBonusPointsInfo.Location = New System.Drawing.Point(278, 160)
        Me.chkSaveBonusPointsInfo.Name = "chkSaveBonusPointsInfo"
        Me.chkSaveBonusPointsInfo.Size = New System.Drawing.Size(431, 18)
        Me.chkSaveBonusPointsInfo.TabIndex = 310
        Me.chkSaveBonusPointsInfo.Tag = ""
        Me.chkSaveBonusPointsInfo.Text = "Při tisku uložit do dokladu aktuální stav bonusových bodů"
        '
        'Label27
        '
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Appearance25.TextHAlignAsString = "Right"
        Appearance25.TextVAlignAsString = "Middle"
        Me.Label27.Appearance = Appearance25
        Me.Label27.Location = New System.Drawing.Point(91, 316)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(185, 19)
        Me.Label27.TabIndex = 118
        Me.Label27.Tag = ""
        Me.Label27.Text = "Zaokrouhlování:"
        '
        'CboZoakrouh_Celkem_Typ
        '
        Me.CboZoakrouh_Celkem_Typ.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboZoakrouh_Celkem_Typ.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboZoakrouh_Celkem_Typ.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboZoakrouh_Celkem_Typ.DisplayStyle = CType(7, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.CboZoakrouh_Celkem_Typ.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboZoakrouh_Celkem_Typ.Location = New System.Drawing.Point(470, 316)
        Me.CboZoakrouh_Celkem_Typ.Name = "CboZoakrouh_Celkem_Typ"
        Me.CboZoakrouh_Celkem_Typ.Size = New System.Drawing.Size(180, 19)
        Me.CboZoakrouh_Celkem_Typ.TabIndex = 220
        '
        'chkStornoDoklady_BeznaRada
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.chkStornoDoklady_BeznaRada.Appearance = Appearance5
        Me.chkStornoDoklady_BeznaRada.BackColor = System.Drawing.Color.Transparent
        Me.chkStornoDoklady_BeznaRada.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkStornoDoklady_BeznaRada.Location = New System.Drawing.Point(278, 204)
        Me.chkStornoDoklady_BeznaRada.Name = "chkStornoDoklady_BeznaRada"
        Me.chkStornoDoklady_BeznaRada.Size = New System.Drawing.Size(431, 18)
        Me.chkStornoDoklady_BeznaRada.TabIndex = 316
        Me.chkStornoDoklady_BeznaRada.Tag = ""
        Me.chkStornoDoklady_BeznaRada.Text = "Zařazovat strono doklady do standartní číselné řady dokladů"
        '
        'chkSavePohledavkyInfo
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.chkSavePohledavkyInfo.Appearance = Appearance6
        Me.chkSavePohledavkyInfo.BackColor = System.Drawing.Color.Transparent
        Me.chkSavePohledavkyInfo.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSavePohledavkyInfo.Location = New System.Drawing.Point(278, 138)
        Me.chkSavePohledavkyInfo.Name = "chkSavePohledavkyInfo"
        Me.chkSavePohledavkyInfo.Size = New System.Drawing.Size(431, 18)
        Me.chkSavePohledavkyInfo.TabIndex = 309
        Me.chkSavePohledavkyInfo.Tag = ""
        Me.chkSavePohledavkyInfo.Text = "Při tisku uložit do dokladu aktuální stav pohledávek"
        '
        'Label23
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.Label23.Appearance = Appearance7
        Me.Label23.Location = New System.Drawing.Point(3, 4)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(273, 20)
        Me.Label23.TabIndex = 116
        Me.Label23.Tag = ""
        Me.Label23.Text = "Standardní doba splatnosti faktur (dny):"
        '
        'ChkTiskStitek
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextVAlignAsString = "Middle"
        Me.ChkTiskStitek.Appearance = Appearance8
        Me.ChkTiskStitek.BackColor = System.Drawing.Color.Transparent
        Me.ChkTiskStitek.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkTiskStitek.Location = New System.Drawing.Point(278, 94)
        Me.ChkTiskStitek.Name = "ChkTiskStitek"
        Me.ChkTiskStitek.Size = New System.Drawing.Size(431, 18)
        Me.ChkTiskStitek.TabIndex = 307
        Me.ChkTiskStitek.Tag = "<LS:1279#>"
        Me.ChkTiskStitek.Text = "Při tisku faktury nabídnout tisk štítku"
        '
        'ChkTiskNakList
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Middle"
        Me.ChkTiskNakList.Appearance = Appearance9
        Me.ChkTiskNakList.BackColor = System.Drawing.Color.Transparent
        Me.ChkTiskNakList.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkTiskNakList.Location = New System.Drawing.Point(278, 116)
        Me.ChkTiskNakList.Name = "ChkTiskNakList"
        Me.ChkTiskNakList.Size = New System.Drawing.Size(431, 18)
        Me.ChkTiskNakList.TabIndex = 308
        Me.ChkTiskNakList.Tag = "<LS:1280#>"
        Me.ChkTiskNakList.Text = "Při tisku faktury nabídnout vytvoření a tisk nákladového listu"
        '
        'nm_Splatnost
        '
        Me.nm_Splatnost.AutoSize = False
        Me.nm_Splatnost.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Splatnost.FormatString = "##0"
        Me.nm_Splatnost.Location = New System.Drawing.Point(278, 4)
        Me.nm_Splatnost.MaskInput = "nnn"
        Me.nm_Splatnost.Name = "nm_Splatnost"
        Me.nm_Splatnost.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Splatnost.Size = New System.Drawing.Size(76, 20)
        Me.nm_Splatnost.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Splatnost.TabIndex = 115
        Me.nm_Splatnost.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label36
        '
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Appearance23.TextHAlignAsString = "Right"
        Appearance23.TextVAlignAsString = "Middle"
        Me.Label36.Appearance = Appearance23
        Me.Label36.Location = New System.Drawing.Point(3, 27)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(273, 19)
        Me.Label36.TabIndex = 221
        Me.Label36.Tag = ""
        Me.Label36.Text = "KS na faktuře:"
        '
        'ChkNovaSluzba
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.ChkNovaSluzba.Appearance = Appearance15
        Me.ChkNovaSluzba.BackColor = System.Drawing.Color.Transparent
        Me.ChkNovaSluzba.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkNovaSluzba.Location = New System.Drawing.Point(278, 72)
        Me.ChkNovaSluzba.Name = "ChkNovaSluzba"
        Me.ChkNovaSluzba.Size = New System.Drawing.Size(431, 18)
        Me.ChkNovaSluzba.TabIndex = 288
        Me.ChkNovaSluzba.Tag = ""
        Me.ChkNovaSluzba.Text = "Při vytvoření faktury nabídnout dialog 'nová služba'"
        '
        'CboKonstFaktura
        '
        Me.CboKonstFaktura.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboKonstFaktura.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboKonstFaktura.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboKonstFaktura.Location = New System.Drawing.Point(278, 27)
        Me.CboKonstFaktura.Name = "CboKonstFaktura"
        Me.CboKonstFaktura.Size = New System.Drawing.Size(76, 19)
        Me.CboKonstFaktura.TabIndex = 222
        '
        'CboKonstDobropis
        '
        Me.CboKonstDobropis.AlphaBlendMode = CType(0, Infragistics.Win.AlphaBlendMode)
        Me.CboKonstDobropis.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboKonstDobropis.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboKonstDobropis.Location = New System.Drawing.Point(278, 49)
        Me.CboKonstDobropis.Name = "CboKonstDobropis"
        Me.CboKonstDobropis.Size = New System.Drawing.Size(76, 19)
        Me.CboKonstDobropis.TabIndex = 224
        '
        'Label37
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Appearance24.TextHAlignAsString = "Right"
        Appearance24.TextVAlignAsString = "Middle"
        Me.Label37.Appearance = Appearance24
        Me.Label37.Location = New System.Drawing.Point(3, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(273, 19)
        Me.Label37.TabIndex = 223
        Me.Label37.Tag = ""
        Me.Label37.Text = "KS na dobropisu:"
        '
        'UltraTabPageControl24
        '
        Me.UltraTabPageControl24.Controls.Add(Me.chkBlokovatFaktury)
        Me.UltraTabPageControl24.Controls.Add(Me.chkBlokovatVydejky)
        Me.UltraTabPageControl24.Controls.Add(Me.lblMena2)
        Me.UltraTabPageControl24.Controls.Add(Me.lblMena1)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl24.Controls.Add(Me.DT_PocatecniDatumProVytvareniPohledavek)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl24.Controls.Add(Me.Label8)
        Me.UltraTabPageControl24.Controls.Add(Me.nmeTolerancePoSplatnostiCastka)
        Me.UltraTabPageControl24.Controls.Add(Me.Label21)
        Me.UltraTabPageControl24.Controls.Add(Me.nmTolerPoSplatnosti)
        Me.UltraTabPageControl24.Controls.Add(Me.nm_TolUhradPlus)
        Me.UltraTabPageControl24.Controls.Add(Me.Label2)
        Me.UltraTabPageControl24.Controls.Add(Me.nm_TolUhradMinus)
        Me.UltraTabPageControl24.Controls.Add(Me.Label1)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(917, 547)
        '
        'chkBlokovatFaktury
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextVAlignAsString = "Middle"
        Me.chkBlokovatFaktury.Appearance = Appearance10
        Me.chkBlokovatFaktury.BackColor = System.Drawing.Color.Transparent
        Me.chkBlokovatFaktury.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBlokovatFaktury.Location = New System.Drawing.Point(278, 184)
        Me.chkBlokovatFaktury.Name = "chkBlokovatFaktury"
        Me.chkBlokovatFaktury.Size = New System.Drawing.Size(431, 18)
        Me.chkBlokovatFaktury.TabIndex = 327
        Me.chkBlokovatFaktury.Tag = ""
        Me.chkBlokovatFaktury.Text = "Při vyčerpání kreditu blokovat vystavení dokladu za hotové"
        '
        'chkBlokovatVydejky
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.chkBlokovatVydejky.Appearance = Appearance11
        Me.chkBlokovatVydejky.BackColor = System.Drawing.Color.Transparent
        Me.chkBlokovatVydejky.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBlokovatVydejky.Location = New System.Drawing.Point(278, 160)
        Me.chkBlokovatVydejky.Name = "chkBlokovatVydejky"
        Me.chkBlokovatVydejky.Size = New System.Drawing.Size(431, 18)
        Me.chkBlokovatVydejky.TabIndex = 326
        Me.chkBlokovatVydejky.Tag = ""
        Me.chkBlokovatVydejky.Text = "Při vyčerpání kreditu blokovat vystavení dodacího listu"
        '
        'lblMena2
        '
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblMena2.Appearance = Appearance14
        Me.lblMena2.Location = New System.Drawing.Point(372, 3)
        Me.lblMena2.Name = "lblMena2"
        Me.lblMena2.Size = New System.Drawing.Size(61, 21)
        Me.lblMena2.TabIndex = 325
        Me.lblMena2.Tag = ""
        Me.lblMena2.Text = "---"
        '
        'lblMena1
        '
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblMena1.Appearance = Appearance13
        Me.lblMena1.Location = New System.Drawing.Point(372, 28)
        Me.lblMena1.Name = "lblMena1"
        Me.lblMena1.Size = New System.Drawing.Size(61, 21)
        Me.lblMena1.TabIndex = 324
        Me.lblMena1.Tag = ""
        Me.lblMena1.Text = "---"
        '
        'UltraLabel4
        '
        Appearance34.TextHAlignAsString = "Left"
        Appearance34.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance34
        Me.UltraLabel4.Location = New System.Drawing.Point(372, 76)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(61, 21)
        Me.UltraLabel4.TabIndex = 323
        Me.UltraLabel4.Tag = ""
        Me.UltraLabel4.Text = "(dny)"
        '
        'UltraLabel2
        '
        Appearance12.TextHAlignAsString = "Left"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.Location = New System.Drawing.Point(372, 52)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(61, 21)
        Me.UltraLabel2.TabIndex = 322
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "(dny)"
        '
        'DT_PocatecniDatumProVytvareniPohledavek
        '
        Me.DT_PocatecniDatumProVytvareniPohledavek.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.DT_PocatecniDatumProVytvareniPohledavek.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DT_PocatecniDatumProVytvareniPohledavek.DateButtons.Add(DateButton1)
        Me.DT_PocatecniDatumProVytvareniPohledavek.Location = New System.Drawing.Point(278, 100)
        Me.DT_PocatecniDatumProVytvareniPohledavek.Name = "DT_PocatecniDatumProVytvareniPohledavek"
        Me.DT_PocatecniDatumProVytvareniPohledavek.NonAutoSizeHeight = 23
        Me.DT_PocatecniDatumProVytvareniPohledavek.Size = New System.Drawing.Size(88, 21)
        Me.DT_PocatecniDatumProVytvareniPohledavek.TabIndex = 321
        Me.DT_PocatecniDatumProVytvareniPohledavek.Value = New Date(2004, 1, 1, 0, 0, 0, 0)
        '
        'UltraLabel1
        '
        Appearance22.TextHAlignAsString = "Right"
        Appearance22.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance22
        Me.UltraLabel1.Location = New System.Drawing.Point(3, 101)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(269, 21)
        Me.UltraLabel1.TabIndex = 320
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Počáteční datum pro balíků pohledávek:"
        '
        'Label8
        '
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.Label8.Appearance = Appearance17
        Me.Label8.Location = New System.Drawing.Point(3, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 21)
        Me.Label8.TabIndex = 319
        Me.Label8.Tag = ""
        Me.Label8.Text = "Tolerance v částce pro balíky pohledávek:"
        '
        'nmeTolerancePoSplatnostiCastka
        '
        Me.nmeTolerancePoSplatnostiCastka.AutoSize = False
        Me.nmeTolerancePoSplatnostiCastka.DisplayStyle = CType(8, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.nmeTolerancePoSplatnostiCastka.FormatString = "##0"
        Me.nmeTolerancePoSplatnostiCastka.Location = New System.Drawing.Point(278, 76)
        Me.nmeTolerancePoSplatnostiCastka.MaskInput = "nnn"
        Me.nmeTolerancePoSplatnostiCastka.Name = "nmeTolerancePoSplatnostiCastka"
        Me.nmeTolerancePoSplatnostiCastka.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmeTolerancePoSplatnostiCastka.Size = New System.Drawing.Size(88, 21)
        Me.nmeTolerancePoSplatnostiCastka.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmeTolerancePoSplatnostiCastka.TabIndex = 318
        Me.nmeTolerancePoSplatnostiCastka.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Middle"
        Me.Label21.Appearance = Appearance16
        Me.Label21.Location = New System.Drawing.Point(2, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(270, 21)
        Me.Label21.TabIndex = 317
        Me.Label21.Tag = ""
        Me.Label21.Text = "Tolerance po splatnosti pro balíky pohledávek:"
        '
        'nmTolerPoSplatnosti
        '
        Me.nmTolerPoSplatnosti.AutoSize = False
        Me.nmTolerPoSplatnosti.DisplayStyle = CType(8, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.nmTolerPoSplatnosti.FormatString = "##0"
        Me.nmTolerPoSplatnosti.Location = New System.Drawing.Point(278, 52)
        Me.nmTolerPoSplatnosti.MaskInput = "nnn"
        Me.nmTolerPoSplatnosti.Name = "nmTolerPoSplatnosti"
        Me.nmTolerPoSplatnosti.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmTolerPoSplatnosti.Size = New System.Drawing.Size(88, 21)
        Me.nmTolerPoSplatnosti.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmTolerPoSplatnosti.TabIndex = 316
        Me.nmTolerPoSplatnosti.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nm_TolUhradPlus
        '
        Me.nm_TolUhradPlus.AutoSize = False
        Me.nm_TolUhradPlus.DisplayStyle = CType(8, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.nm_TolUhradPlus.FormatString = "##0"
        Me.nm_TolUhradPlus.Location = New System.Drawing.Point(278, 28)
        Me.nm_TolUhradPlus.MaskInput = "nnn"
        Me.nm_TolUhradPlus.Name = "nm_TolUhradPlus"
        Me.nm_TolUhradPlus.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_TolUhradPlus.Size = New System.Drawing.Size(88, 21)
        Me.nm_TolUhradPlus.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_TolUhradPlus.TabIndex = 314
        Me.nm_TolUhradPlus.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance32
        Me.Label2.Location = New System.Drawing.Point(3, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(269, 21)
        Me.Label2.TabIndex = 315
        Me.Label2.Tag = "<LS:1294#>"
        Me.Label2.Text = "Tolerance pro úhrady (Plus) :"
        '
        'nm_TolUhradMinus
        '
        Me.nm_TolUhradMinus.AutoSize = False
        Me.nm_TolUhradMinus.DisplayStyle = CType(8, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.nm_TolUhradMinus.FormatString = "##0"
        Me.nm_TolUhradMinus.Location = New System.Drawing.Point(278, 4)
        Me.nm_TolUhradMinus.MaskInput = "nnn"
        Me.nm_TolUhradMinus.Name = "nm_TolUhradMinus"
        Me.nm_TolUhradMinus.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_TolUhradMinus.Size = New System.Drawing.Size(88, 21)
        Me.nm_TolUhradMinus.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_TolUhradMinus.TabIndex = 312
        Me.nm_TolUhradMinus.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance30
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 21)
        Me.Label1.TabIndex = 313
        Me.Label1.Tag = "<LS:1293#>"
        Me.Label1.Text = "Tolerance pro úhrady (Minus) :"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Label3)
        Me.UltraTabPageControl8.Controls.Add(Me.CboDodaciList)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(917, 547)
        '
        'Label3
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Appearance26.TextHAlignAsString = "Right"
        Appearance26.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance26
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 19)
        Me.Label3.TabIndex = 418
        Me.Label3.Tag = ""
        Me.Label3.Text = "Výchozí tiskopis dodacího listu pro fakturu:"
        '
        'CboDodaciList
        '
        Me.CboDodaciList.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDodaciList.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboDodaciList.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboDodaciList.Location = New System.Drawing.Point(278, 4)
        Me.CboDodaciList.Name = "CboDodaciList"
        Me.CboDodaciList.Size = New System.Drawing.Size(182, 19)
        Me.CboDodaciList.TabIndex = 417
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance27.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientStyle = CType(27, Infragistics.Win.GradientStyle)
        Appearance27.BorderColor = System.Drawing.Color.DarkGray
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.SystemColors.Control
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance28
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance31.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance31
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl8)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl24)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tbPhones_Customer.Size = New System.Drawing.Size(919, 582)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance29.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance29
        Me.tbPhones_Customer.TabIndex = 416
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab1.Key = "HomePage"
        UltraTab1.TabPage = Me.UltraTabPageControl6
        UltraTab1.Text = "Obecné"
        UltraTab2.Key = "Komunikator"
        UltraTab2.TabPage = Me.UltraTabPageControl24
        UltraTab2.Text = "Pohledávky"
        UltraTab3.Key = "Manager"
        UltraTab3.TabPage = Me.UltraTabPageControl8
        UltraTab3.Text = "Tisk dokladů"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(917, 547)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'sctlSetDokladyVydane
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tbPhones_Customer)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "sctlSetDokladyVydane"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(929, 592)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        CType(Me.grdMeny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZpusob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHodnota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDUZPAktualni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkZakazatExpedici, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkAutoPolozky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOpravneniPriZmeneCeny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZoakrouh_Celkem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpdatePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaveBonusPointsInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboZoakrouh_Celkem_Typ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStornoDoklady_BeznaRada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSavePohledavkyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkTiskStitek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkTiskNakList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Splatnost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkNovaSluzba, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboKonstFaktura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboKonstDobropis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl24.ResumeLayout(False)
        Me.UltraTabPageControl24.PerformLayout()
        CType(Me.chkBlokovatFaktury, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBlokovatVydejky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_PocatecniDatumProVytvareniPohledavek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmeTolerancePoSplatnostiCastka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmTolerPoSplatnosti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_TolUhradPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_TolUhradMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.CboDodaciList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
