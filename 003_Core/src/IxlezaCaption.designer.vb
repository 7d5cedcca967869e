<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IxlezaCaption
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem93 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem94 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem95 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LastDay1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim LastWeek1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim LastMonth1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim LastQuarter1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim LastSixMonths1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim LastYear1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim FromMonthStart1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim FromYearStart1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Dim mnDateSelection1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDateSelection")
        Dim LastDay4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim LastWeek4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim LastMonth3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim LastQuarter3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim LastSixMonths3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim Button_LastYear As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim FromMonthStart2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim Button_YearStart As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim find As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("find")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim clear As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("clear")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IxlezaCaption))
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SelectedLayout As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SelectedLayout")
        Dim TopSelect As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("TopSelect")
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Vzhled1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim SavedLayouts As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("SavedLayouts")
        Dim mn_Columns As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim mn_Options As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim ClearFilters As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim CopyToOther1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToOther")
        Dim mn_SaveDesign As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim mnSaveDesignAs As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Rename2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
        Dim Delete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim mn_Columns1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mn_SaveDesign2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnSaveDesignAs1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mn_Options1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Delete2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnItemSeting As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnItemSeting")
        Dim mn_BackColor2 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim mn_ForeColor2 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim mn_BackColor1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim mn_ForeColor As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim ClearFilters1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim CboList1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim ValueList17 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim Stav As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100", "TopSelect")
        Dim Stateuttontool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v1000", "TopSelect")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v5000", "TopSelect")
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v10000", "TopSelect")
        Dim v30000 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v30000", "TopSelect")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v50000", "TopSelect")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100000", "TopSelect")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v200000", "TopSelect")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v500000", "TopSelect")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v_-1", "TopSelect")
        Dim mnTopSelect As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnTopSelect")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100", "TopSelect")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v1000", "TopSelect")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v5000", "TopSelect")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v10000", "TopSelect")
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v30000", "TopSelect")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v50000", "TopSelect")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100000", "TopSelect")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v200000", "TopSelect")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v500000", "TopSelect")
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v_-1", "TopSelect")
        Dim CopyToOther As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToOther")
        Dim Appearance285 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim SavedLayouts1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("SavedLayouts")
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Rename1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Vyjmout do samostatného okna", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ukotvit v rámci hlavního okna", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnDateOptions = New Infragistics.Win.Misc.UltraPanel()
        Me.lstColumnsDate = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.chkDateOptions_OR = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pnSearchOptions = New Infragistics.Win.Misc.UltraPanel()
        Me.lstColumns = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraOptionSet1 = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.lblDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.ChkCtvrtleti = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkUCTRok = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.pnDatum = New System.Windows.Forms.Panel()
        Me.dtTo = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.dtFrom = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.btnDateSearch = New Infragistics.Win.Misc.UltraButton()
        Me.UltraDropDownButton2 = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraDropDownButton1 = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraPopupControlContainer2 = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.pnDatesCheckHolder = New Infragistics.Win.Misc.UltraPanel()
        Me.chkDateTo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDateFrom = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pn_search = New System.Windows.Forms.Panel()
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnSearchOptions_Separator = New Infragistics.Win.Misc.UltraPanel()
        Me.btnSearchOptions = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraPopupControlContainer1 = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.pnVzhled = New Infragistics.Win.Misc.UltraPanel()
        Me.CtlVzhled1 = New Core.ctlVzhled()
        Me.btnTopSelect = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.umVzhled = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.pnFormButtons = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnFly = New Infragistics.Win.Misc.UltraButton()
        Me.btnLock = New Infragistics.Win.Misc.UltraButton()
        Me.imgImage = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Panel4.SuspendLayout()
        Me.pnDateOptions.ClientArea.SuspendLayout()
        Me.pnDateOptions.SuspendLayout()
        CType(Me.lstColumnsDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDateOptions_OR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnSearchOptions.ClientArea.SuspendLayout()
        Me.pnSearchOptions.SuspendLayout()
        CType(Me.lstColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnDatum.SuspendLayout()
        CType(Me.dtTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnDatesCheckHolder.ClientArea.SuspendLayout()
        Me.pnDatesCheckHolder.SuspendLayout()
        CType(Me.chkDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_search.SuspendLayout()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnSearchOptions_Separator.SuspendLayout()
        Me.pnVzhled.ClientArea.SuspendLayout()
        Me.pnVzhled.SuspendLayout()
        CType(Me.umVzhled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFormButtons.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.pnDateOptions)
        Me.Panel4.Controls.Add(Me.pnSearchOptions)
        Me.Panel4.Controls.Add(Me.lblDesc)
        Me.Panel4.Controls.Add(Me.lblCaption)
        Me.Panel4.Controls.Add(Me.ChkCtvrtleti)
        Me.Panel4.Controls.Add(Me.ChkUCTRok)
        Me.Panel4.Controls.Add(Me.UltraLabel7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(613, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 3, 2, 3)
        Me.Panel4.Size = New System.Drawing.Size(481, 39)
        Me.Panel4.TabIndex = 292
        '
        'pnDateOptions
        '
        Appearance217.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance217.BorderColor = System.Drawing.Color.Silver
        Me.pnDateOptions.Appearance = Appearance217
        Me.pnDateOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        '
        'pnDateOptions.ClientArea
        '
        Me.pnDateOptions.ClientArea.Controls.Add(Me.lstColumnsDate)
        Me.pnDateOptions.ClientArea.Controls.Add(Me.chkDateOptions_OR)
        Me.pnDateOptions.Location = New System.Drawing.Point(61, 39)
        Me.pnDateOptions.Name = "pnDateOptions"
        Me.pnDateOptions.Size = New System.Drawing.Size(167, 168)
        Me.pnDateOptions.TabIndex = 292
        Me.pnDateOptions.Visible = False
        '
        'lstColumnsDate
        '
        Me.lstColumnsDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstColumnsDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstColumnsDate.Location = New System.Drawing.Point(0, 0)
        Me.lstColumnsDate.Name = "lstColumnsDate"
        Me.lstColumnsDate.Size = New System.Drawing.Size(163, 144)
        Me.lstColumnsDate.TabIndex = 0
        Me.lstColumnsDate.Text = "UltraListView1"
        Me.lstColumnsDate.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstColumnsDate.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstColumnsDate.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstColumnsDate.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'chkDateOptions_OR
        '
        Me.chkDateOptions_OR.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkDateOptions_OR.Location = New System.Drawing.Point(0, 144)
        Me.chkDateOptions_OR.Name = "chkDateOptions_OR"
        Me.chkDateOptions_OR.Size = New System.Drawing.Size(163, 20)
        Me.chkDateOptions_OR.TabIndex = 1
        Me.chkDateOptions_OR.Text = "Některý z datumů"
        Me.chkDateOptions_OR.Visible = False
        '
        'pnSearchOptions
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.pnSearchOptions.Appearance = Appearance24
        Me.pnSearchOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        '
        'pnSearchOptions.ClientArea
        '
        Me.pnSearchOptions.ClientArea.Controls.Add(Me.lstColumns)
        Me.pnSearchOptions.ClientArea.Controls.Add(Me.UltraOptionSet1)
        Me.pnSearchOptions.Location = New System.Drawing.Point(232, 41)
        Me.pnSearchOptions.Name = "pnSearchOptions"
        Me.pnSearchOptions.Size = New System.Drawing.Size(196, 248)
        Me.pnSearchOptions.TabIndex = 291
        Me.pnSearchOptions.Visible = False
        '
        'lstColumns
        '
        Me.lstColumns.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstColumns.Location = New System.Drawing.Point(0, 0)
        Me.lstColumns.Name = "lstColumns"
        Me.lstColumns.Size = New System.Drawing.Size(192, 169)
        Me.lstColumns.TabIndex = 0
        Me.lstColumns.Text = "UltraListView1"
        Me.lstColumns.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstColumns.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstColumns.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstColumns.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'UltraOptionSet1
        '
        Me.UltraOptionSet1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraOptionSet1.CheckedIndex = 1
        Me.UltraOptionSet1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraOptionSet1.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2010RadioButtonGlyphInfo
        ValueListItem17.CheckState = System.Windows.Forms.CheckState.Checked
        ValueListItem17.DataValue = 1
        ValueListItem17.DisplayText = "Začíná"
        ValueListItem93.DataValue = 2
        ValueListItem93.DisplayText = "Obsahuje"
        ValueListItem94.DataValue = 3
        ValueListItem94.DisplayText = "Končí"
        ValueListItem95.DataValue = 4
        ValueListItem95.DisplayText = "Shoduje se"
        Me.UltraOptionSet1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem17, ValueListItem93, ValueListItem94, ValueListItem95})
        Me.UltraOptionSet1.ItemSpacingHorizontal = 4
        Me.UltraOptionSet1.ItemSpacingVertical = 4
        Me.UltraOptionSet1.Location = New System.Drawing.Point(0, 169)
        Me.UltraOptionSet1.Name = "UltraOptionSet1"
        Me.UltraOptionSet1.Size = New System.Drawing.Size(192, 75)
        Me.UltraOptionSet1.TabIndex = 0
        Me.UltraOptionSet1.Text = "Obsahuje"
        '
        'lblDesc
        '
        Appearance153.BackColor = System.Drawing.Color.Transparent
        Appearance153.FontData.BoldAsString = "False"
        Appearance153.FontData.Name = "Arial"
        Appearance153.FontData.SizeInPoints = 8.0!
        Appearance153.ForeColor = System.Drawing.Color.Gray
        Appearance153.TextVAlignAsString = "Middle"
        Me.lblDesc.Appearance = Appearance153
        Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDesc.Location = New System.Drawing.Point(3, 21)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Padding = New System.Drawing.Size(4, 0)
        Me.lblDesc.Size = New System.Drawing.Size(476, 15)
        Me.lblDesc.TabIndex = 288
        Me.lblDesc.Text = "Popis aktualniho panelu"
        Me.lblDesc.UseAppStyling = False
        Me.lblDesc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCaption
        '
        Appearance155.BackColor = System.Drawing.Color.Transparent
        Appearance155.FontData.BoldAsString = "True"
        Appearance155.FontData.Name = "Arial"
        Appearance155.FontData.SizeInPoints = 12.0!
        Appearance155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCaption.Appearance = Appearance155
        Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCaption.Location = New System.Drawing.Point(3, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Padding = New System.Drawing.Size(3, 0)
        Me.lblCaption.Size = New System.Drawing.Size(476, 18)
        Me.lblCaption.TabIndex = 287
        Me.lblCaption.Text = "Název aktuálního panelu"
        Me.lblCaption.UseAppStyling = False
        Me.lblCaption.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ChkCtvrtleti
        '
        Me.ChkCtvrtleti.BackColor = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtvrtleti.Location = New System.Drawing.Point(97, 213)
        Me.ChkCtvrtleti.Name = "ChkCtvrtleti"
        Me.ChkCtvrtleti.Size = New System.Drawing.Size(14, 14)
        Me.ChkCtvrtleti.TabIndex = 304
        '
        'ChkUCTRok
        '
        Me.ChkUCTRok.BackColor = System.Drawing.Color.Transparent
        Me.ChkUCTRok.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkUCTRok.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkUCTRok.Location = New System.Drawing.Point(79, 213)
        Me.ChkUCTRok.Name = "ChkUCTRok"
        Me.ChkUCTRok.Size = New System.Drawing.Size(14, 14)
        Me.ChkUCTRok.TabIndex = 261
        '
        'UltraLabel7
        '
        Appearance85.BackColor = System.Drawing.Color.Silver
        Appearance85.BackColor2 = System.Drawing.Color.DarkGray
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance85
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 3)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(3, 33)
        Me.UltraLabel7.TabIndex = 308
        '
        'btnRefresh
        '
        Appearance160.BackColor = System.Drawing.Color.White
        Appearance160.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance160.BorderColor = System.Drawing.Color.Gainsboro
        Appearance160.Image = My.Resources.Resources.Refresh_32
        Appearance160.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance160.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance160.TextHAlignAsString = "Center"
        Appearance160.TextVAlignAsString = "Middle"
        Me.btnRefresh.Appearance = Appearance160
        Me.btnRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarButton
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRefresh.ImageSize = New System.Drawing.Size(28, 28)
        Me.btnRefresh.Location = New System.Drawing.Point(568, 5)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.ShowFocusRect = False
        Me.btnRefresh.ShowOutline = False
        Me.btnRefresh.Size = New System.Drawing.Size(45, 39)
        Me.btnRefresh.TabIndex = 295
        Me.btnRefresh.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRefresh.Visible = False
        '
        'UltraPanel1
        '
        Appearance161.BackColor = System.Drawing.Color.White
        Appearance161.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance161.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance161.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraPanel1.Appearance = Appearance161
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Panel7)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.pnFormButtons)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.imgImage)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(1169, 49)
        Me.UltraPanel1.TabIndex = 289
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Controls.Add(Me.btnRefresh)
        Me.Panel7.Controls.Add(Me.pnDatum)
        Me.Panel7.Controls.Add(Me.pn_search)
        Me.Panel7.Controls.Add(Me.pnVzhled)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(45, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.Panel7.Size = New System.Drawing.Size(1099, 49)
        Me.Panel7.TabIndex = 303
        '
        'pnDatum
        '
        Me.pnDatum.BackColor = System.Drawing.Color.Transparent
        Me.pnDatum.Controls.Add(Me.dtTo)
        Me.pnDatum.Controls.Add(Me.dtFrom)
        Me.pnDatum.Controls.Add(Me.btnDateSearch)
        Me.pnDatum.Controls.Add(Me.UltraDropDownButton2)
        Me.pnDatum.Controls.Add(Me.UltraDropDownButton1)
        Me.pnDatum.Controls.Add(Me.pnDatesCheckHolder)
        Me.pnDatum.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnDatum.Location = New System.Drawing.Point(322, 5)
        Me.pnDatum.Name = "pnDatum"
        Me.pnDatum.Padding = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.pnDatum.Size = New System.Drawing.Size(246, 39)
        Me.pnDatum.TabIndex = 293
        Me.pnDatum.Visible = False
        '
        'dtTo
        '
        Appearance162.BackColor = System.Drawing.Color.White
        Appearance162.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance162.BackColorDisabled = System.Drawing.Color.White
        Appearance162.BackColorDisabled2 = System.Drawing.Color.WhiteSmoke
        Appearance162.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance162.TextHAlignAsString = "Left"
        Appearance162.TextVAlignAsString = "Middle"
        Me.dtTo.Appearance = Appearance162
        Me.dtTo.AutoSize = False
        Me.dtTo.BackColor = System.Drawing.Color.White
        Me.dtTo.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance142.BackColor = System.Drawing.Color.Transparent
        Appearance142.BackColorDisabled = System.Drawing.Color.Transparent
        Me.dtTo.ButtonAppearance = Appearance142
        Me.dtTo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.dtTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtTo.FormatString = "'do: 'dd.MM.yyyy"
        Me.dtTo.Location = New System.Drawing.Point(23, 22)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(114, 15)
        Me.dtTo.TabIndex = 296
        Me.dtTo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtFrom
        '
        Appearance159.BackColor = System.Drawing.Color.White
        Appearance159.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance159.BackColorDisabled = System.Drawing.Color.White
        Appearance159.BackColorDisabled2 = System.Drawing.Color.WhiteSmoke
        Appearance159.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance159.TextHAlignAsString = "Left"
        Appearance159.TextVAlignAsString = "Middle"
        Me.dtFrom.Appearance = Appearance159
        Me.dtFrom.AutoSize = False
        Me.dtFrom.BackColor = System.Drawing.Color.White
        Me.dtFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColorDisabled = System.Drawing.Color.Transparent
        Me.dtFrom.ButtonAppearance = Appearance5
        Me.dtFrom.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.dtFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.dtFrom.FormatString = "'od: 'dd.MM.yyyy"
        Me.dtFrom.Location = New System.Drawing.Point(23, 2)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(114, 15)
        Me.dtFrom.TabIndex = 295
        Me.dtFrom.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDateSearch
        '
        Appearance86.FontData.Name = "Webdings"
        Appearance86.FontData.SizeInPoints = 14.0!
        Appearance86.ForeColor = System.Drawing.Color.SteelBlue
        Appearance86.Image = My.Resources.Resources.serach_field_16c
        Appearance86.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance86.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDateSearch.Appearance = Appearance86
        Me.btnDateSearch.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnDateSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDateSearch.Location = New System.Drawing.Point(137, 2)
        Me.btnDateSearch.Name = "btnDateSearch"
        Me.btnDateSearch.Size = New System.Drawing.Size(30, 35)
        Me.btnDateSearch.TabIndex = 298
        Me.btnDateSearch.TabStop = False
        Me.btnDateSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraDropDownButton2
        '
        Appearance68.BackColor = System.Drawing.Color.Transparent
        Appearance68.BorderColor = System.Drawing.Color.Transparent
        Appearance68.FontData.Name = "Arial"
        Appearance68.ForeColor = System.Drawing.Color.Black
        Appearance68.Image = My.Resources.Resources.ChronoSync_16
        Me.UltraDropDownButton2.Appearance = Appearance68
        Me.UltraDropDownButton2.AutoSize = True
        Me.UltraDropDownButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.UltraDropDownButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraDropDownButton2.Dock = System.Windows.Forms.DockStyle.Right
        Appearance69.FontData.UnderlineAsString = "True"
        Appearance69.ForeColor = System.Drawing.Color.RoyalBlue
        Me.UltraDropDownButton2.HotTrackAppearance = Appearance69
        Me.UltraDropDownButton2.Location = New System.Drawing.Point(167, 2)
        Me.UltraDropDownButton2.Name = "UltraDropDownButton2"
        Me.UltraDropDownButton2.Padding = New System.Drawing.Size(3, 0)
        Me.UltraDropDownButton2.PopupItemKey = "mnDateSelection"
        Me.UltraDropDownButton2.PopupItemProvider = Me.UltraToolbarsManager1
        Me.UltraDropDownButton2.ShowFocusRect = False
        Me.UltraDropDownButton2.ShowOutline = False
        Me.UltraDropDownButton2.Size = New System.Drawing.Size(37, 35)
        Me.UltraDropDownButton2.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.UltraDropDownButton2.TabIndex = 299
        Me.UltraDropDownButton2.TabStop = False
        Me.UltraDropDownButton2.UseAppStyling = False
        Me.UltraDropDownButton2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDropDownButton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDropDownButton2.WrapText = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        LastDay1.SharedPropsInternal.Caption = "Dnes"
        LastWeek1.SharedPropsInternal.Caption = "Poslední týden"
        LastMonth1.SharedPropsInternal.Caption = "Poslední měsíc"
        LastQuarter1.SharedPropsInternal.Caption = "Poslední kvartál"
        LastSixMonths1.SharedPropsInternal.Caption = "Poslední půlrok"
        LastYear1.SharedPropsInternal.Caption = "Poslední rok"
        FromMonthStart1.SharedPropsInternal.Caption = "Od začátku měsíce"
        FromYearStart1.SharedPropsInternal.Caption = "Od začátku roku"
        mnDateSelection1.SharedPropsInternal.Caption = "mnDateSelection"
        FromMonthStart2.InstanceProps.IsFirstInGroup = True
        mnDateSelection1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {LastDay4, LastWeek4, LastMonth3, LastQuarter3, LastSixMonths3, Button_LastYear, FromMonthStart2, Button_YearStart})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {LastDay1, LastWeek1, LastMonth1, LastQuarter1, LastSixMonths1, LastYear1, FromMonthStart1, FromYearStart1, mnDateSelection1})
        '
        'UltraDropDownButton1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.BorderColor = System.Drawing.Color.Transparent
        Appearance7.FontData.Name = "Arial"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.Image = My.Resources.Resources.Options_16
        Me.UltraDropDownButton1.Appearance = Appearance7
        Me.UltraDropDownButton1.AutoSize = True
        Me.UltraDropDownButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.UltraDropDownButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraDropDownButton1.Dock = System.Windows.Forms.DockStyle.Right
        Appearance9.FontData.UnderlineAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.RoyalBlue
        Me.UltraDropDownButton1.HotTrackAppearance = Appearance9
        Me.UltraDropDownButton1.Location = New System.Drawing.Point(204, 2)
        Me.UltraDropDownButton1.Name = "UltraDropDownButton1"
        Me.UltraDropDownButton1.Padding = New System.Drawing.Size(3, 0)
        Me.UltraDropDownButton1.PopupItemKey = "pnDateOptions"
        Me.UltraDropDownButton1.PopupItemProvider = Me.UltraPopupControlContainer2
        Me.UltraDropDownButton1.ShowFocusRect = False
        Me.UltraDropDownButton1.ShowOutline = False
        Me.UltraDropDownButton1.Size = New System.Drawing.Size(37, 35)
        Me.UltraDropDownButton1.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.UltraDropDownButton1.TabIndex = 292
        Me.UltraDropDownButton1.TabStop = False
        Me.UltraDropDownButton1.UseAppStyling = False
        Me.UltraDropDownButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDropDownButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDropDownButton1.WrapText = False
        '
        'UltraPopupControlContainer2
        '
        Me.UltraPopupControlContainer2.PopupControl = Me.pnDateOptions
        '
        'pnDatesCheckHolder
        '
        '
        'pnDatesCheckHolder.ClientArea
        '
        Me.pnDatesCheckHolder.ClientArea.Controls.Add(Me.chkDateTo)
        Me.pnDatesCheckHolder.ClientArea.Controls.Add(Me.chkDateFrom)
        Me.pnDatesCheckHolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnDatesCheckHolder.Location = New System.Drawing.Point(5, 2)
        Me.pnDatesCheckHolder.Name = "pnDatesCheckHolder"
        Me.pnDatesCheckHolder.Size = New System.Drawing.Size(18, 35)
        Me.pnDatesCheckHolder.TabIndex = 297
        '
        'chkDateTo
        '
        Me.chkDateTo.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDateTo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkDateTo.Location = New System.Drawing.Point(0, 20)
        Me.chkDateTo.Name = "chkDateTo"
        Me.chkDateTo.Size = New System.Drawing.Size(18, 15)
        Me.chkDateTo.TabIndex = 1
        Me.chkDateTo.TabStop = False
        '
        'chkDateFrom
        '
        Me.chkDateFrom.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDateFrom.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkDateFrom.Location = New System.Drawing.Point(0, 0)
        Me.chkDateFrom.Name = "chkDateFrom"
        Me.chkDateFrom.Size = New System.Drawing.Size(18, 15)
        Me.chkDateFrom.TabIndex = 0
        Me.chkDateFrom.TabStop = False
        '
        'pn_search
        '
        Me.pn_search.BackColor = System.Drawing.Color.Transparent
        Me.pn_search.Controls.Add(Me.UltraPanel2)
        Me.pn_search.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn_search.Location = New System.Drawing.Point(71, 5)
        Me.pn_search.Name = "pn_search"
        Me.pn_search.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.pn_search.Size = New System.Drawing.Size(251, 39)
        Me.pn_search.TabIndex = 290
        Me.pn_search.Visible = False
        '
        'UltraPanel2
        '
        Appearance140.BackColor = System.Drawing.Color.White
        Appearance140.BorderColor = System.Drawing.Color.Gainsboro
        Me.UltraPanel2.Appearance = Appearance140
        Me.UltraPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        '
        'UltraPanel2.ClientArea
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.txtSearch)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.btnSearchOptions_Separator)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.btnSearchOptions)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel2.Location = New System.Drawing.Point(5, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(241, 39)
        Me.UltraPanel2.TabIndex = 0
        '
        'txtSearch
        '
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.SizeInPoints = 11.0!
        Appearance17.TextHAlignAsString = "Left"
        Me.txtSearch.Appearance = Appearance17
        Me.txtSearch.AutoSize = False
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance10.FontData.Name = "Webdings"
        Appearance10.FontData.SizeInPoints = 14.0!
        Appearance10.ForeColor = System.Drawing.Color.SteelBlue
        Appearance10.Image = My.Resources.Resources.serach_field_16c
        find.Appearance = Appearance10
        find.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        find.Key = "find"
        find.Text = ""
        find.Visible = False
        find.Width = 30
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.FontData.Name = "Webdings"
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Appearance11.Image = My.Resources.Resources.ClearInputButton
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextVAlignAsString = "Middle"
        clear.Appearance = Appearance11
        clear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        clear.Key = "clear"
        clear.Text = ""
        clear.Visible = False
        clear.Width = 30
        Me.txtSearch.ButtonsRight.Add(find)
        Me.txtSearch.ButtonsRight.Add(clear)
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Location = New System.Drawing.Point(0, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.NullText = "Zadejte hledaný text..."
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.SizeInPoints = 8.0!
        Appearance18.ForeColor = System.Drawing.Color.Silver
        Appearance18.Image = My.Resources.Resources.serach_field_16c
        Appearance18.TextHAlignAsString = "Left"
        Me.txtSearch.NullTextAppearance = Appearance18
        Me.txtSearch.Size = New System.Drawing.Size(199, 35)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSearchOptions_Separator
        '
        Appearance16.BackColor = System.Drawing.Color.LightGray
        Me.btnSearchOptions_Separator.Appearance = Appearance16
        Me.btnSearchOptions_Separator.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearchOptions_Separator.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnSearchOptions_Separator.Location = New System.Drawing.Point(199, 0)
        Me.btnSearchOptions_Separator.Name = "btnSearchOptions_Separator"
        Me.btnSearchOptions_Separator.Size = New System.Drawing.Size(1, 35)
        Me.btnSearchOptions_Separator.TabIndex = 294
        '
        'btnSearchOptions
        '
        Appearance38.BackColor = System.Drawing.Color.Transparent
        Appearance38.BorderColor = System.Drawing.Color.Transparent
        Appearance38.FontData.Name = "Arial"
        Appearance38.ForeColor = System.Drawing.Color.Black
        Appearance38.Image = My.Resources.Resources.Options_16
        Appearance38.TextHAlignAsString = "Left"
        Appearance38.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.btnSearchOptions.Appearance = Appearance38
        Me.btnSearchOptions.AutoSize = True
        Me.btnSearchOptions.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.btnSearchOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearchOptions.Dock = System.Windows.Forms.DockStyle.Right
        Appearance19.FontData.UnderlineAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnSearchOptions.HotTrackAppearance = Appearance19
        Me.btnSearchOptions.Location = New System.Drawing.Point(200, 0)
        Me.btnSearchOptions.Name = "btnSearchOptions"
        Me.btnSearchOptions.Padding = New System.Drawing.Size(3, 0)
        Me.btnSearchOptions.PopupItemKey = "pnSearchOptions"
        Me.btnSearchOptions.PopupItemProvider = Me.UltraPopupControlContainer1
        Me.btnSearchOptions.ShowFocusRect = False
        Me.btnSearchOptions.ShowOutline = False
        Me.btnSearchOptions.Size = New System.Drawing.Size(37, 35)
        Me.btnSearchOptions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnSearchOptions.TabIndex = 292
        Me.btnSearchOptions.TabStop = False
        Me.btnSearchOptions.UseAppStyling = False
        Me.btnSearchOptions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSearchOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnSearchOptions.WrapText = False
        '
        'UltraPopupControlContainer1
        '
        Me.UltraPopupControlContainer1.PopupControl = Me.pnSearchOptions
        '
        'pnVzhled
        '
        Appearance134.BackColor = System.Drawing.Color.Transparent
        Me.pnVzhled.Appearance = Appearance134
        '
        'pnVzhled.ClientArea
        '
        Me.pnVzhled.ClientArea.Controls.Add(Me.btnTopSelect)
        Me.pnVzhled.ClientArea.Controls.Add(Me.CtlVzhled1)
        Me.pnVzhled.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnVzhled.Location = New System.Drawing.Point(0, 5)
        Me.pnVzhled.Name = "pnVzhled"
        Me.pnVzhled.Size = New System.Drawing.Size(71, 39)
        Me.pnVzhled.TabIndex = 298
        Me.pnVzhled.Visible = False
        '
        'CtlVzhled1
        '
        Appearance40.BackColor = System.Drawing.Color.Transparent
        Appearance40.BackColor2 = System.Drawing.Color.Transparent
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance40.BorderColor = System.Drawing.Color.Transparent
        Appearance40.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.FontData.SizeInPoints = 8.0!
        Appearance40.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance40.TextHAlignAsString = "Center"
        Appearance40.TextVAlignAsString = "Middle"
        Me.CtlVzhled1.Appearance = Appearance40
        Me.CtlVzhled1.BackColor = System.Drawing.Color.Transparent
        Me.CtlVzhled1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CtlVzhled1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlVzhled1.Grid = Nothing
        Me.CtlVzhled1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.CtlVzhled1.HiddenColumns = ""
        Me.CtlVzhled1.Location = New System.Drawing.Point(0, 0)
        Me.CtlVzhled1.Name = "CtlVzhled1"
        Me.CtlVzhled1.Size = New System.Drawing.Size(75, 22)
        Me.CtlVzhled1.TabIndex = 3
        '
        'btnTopSelect
        '
        Appearance65.BackColor = System.Drawing.Color.Transparent
        Appearance65.BackColor2 = System.Drawing.Color.Transparent
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance65.BorderColor = System.Drawing.Color.Transparent
        Appearance65.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance65.FontData.SizeInPoints = 8.0!
        Appearance65.Image = My.Resources.Resources.offline_16
        Appearance65.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance65.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance65.TextHAlignAsString = "Center"
        Appearance65.TextVAlignAsString = "Middle"
        Me.btnTopSelect.Appearance = Appearance65
        Me.btnTopSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnTopSelect.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnTopSelect.Location = New System.Drawing.Point(0, 21)
        Me.btnTopSelect.Name = "btnTopSelect"
        Me.btnTopSelect.PopupItemKey = "mnTopSelect"
        Me.btnTopSelect.PopupItemProvider = Me.umVzhled
        Me.btnTopSelect.ShowFocusRect = False
        Me.btnTopSelect.ShowOutline = False
        Me.btnTopSelect.Size = New System.Drawing.Size(71, 18)
        Me.btnTopSelect.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnTopSelect.TabIndex = 1
        Me.btnTopSelect.TabStop = False
        Me.btnTopSelect.Text = "[TOP]"
        Me.btnTopSelect.UseAppStyling = False
        Me.btnTopSelect.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'umVzhled
        '
        Me.umVzhled.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Bright
        Me.umVzhled.Appearance = Appearance78
        Me.umVzhled.DesignerFlags = 1
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Bright
        Me.umVzhled.DockAreaAppearance = Appearance79
        Me.umVzhled.LockToolbars = True
        Me.umVzhled.MdiMergeable = False
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.umVzhled.MenuSettings.Appearance = Appearance20
        SelectedLayout.AllowAllUp = False
        Me.umVzhled.OptionSets.Add(SelectedLayout)
        Me.umVzhled.OptionSets.Add(TopSelect)
        Me.umVzhled.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.umVzhled.ShowFullMenusDelay = 0
        Me.umVzhled.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ShowQuickCustomizeButton = False
        Me.umVzhled.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Me.umVzhled.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.umVzhled.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.umVzhled.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance80.ForeColor = System.Drawing.Color.Black
        Me.umVzhled.ToolbarSettings.ToolAppearance = Appearance80
        Me.umVzhled.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Vzhled1.AllowTearaway = True
        Vzhled1.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[False]
        Vzhled1.Settings.PopupStyle = Infragistics.Win.UltraWinToolbars.PopupStyle.Menu
        Vzhled1.Settings.SideStripImagePadding = 0
        Vzhled1.Settings.SideStripText = "Nastavení vzhledu"
        Vzhled1.Settings.SideStripWidth = 15
        Vzhled1.SharedPropsInternal.Caption = "Vzhled"
        Vzhled1.SharedPropsInternal.Category = "Nastavení gridu"
        Vzhled1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Vzhled1.SharedPropsInternal.Enabled = False
        Vzhled1.SharedPropsInternal.Spring = True
        Vzhled1.SharedPropsInternal.Tag = "<LS:1345#>"
        mn_Columns.InstanceProps.IsFirstInGroup = True
        CopyToOther1.InstanceProps.IsFirstInGroup = True
        mn_SaveDesign.InstanceProps.IsFirstInGroup = True
        Delete1.InstanceProps.IsFirstInGroup = True
        Vzhled1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SavedLayouts, mn_Columns, mn_Options, ClearFilters, CopyToOther1, mn_SaveDesign, mnSaveDesignAs, Rename2, Delete1})
        mn_Columns1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Standard
        Appearance213.Image = My.Resources.Resources.Options_16
        mn_Columns1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance213
        mn_Columns1.SharedPropsInternal.Caption = "Výběr sloupců seznamu"
        mn_Columns1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_Columns1.SharedPropsInternal.Tag = "<LS:1346#>"
        Appearance214.Image = My.Resources.Resources.Save1
        mn_SaveDesign2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance214
        mn_SaveDesign2.SharedPropsInternal.Caption = "Uložit vzhled"
        mn_SaveDesign2.SharedPropsInternal.Category = "Nastavení gridu"
        mn_SaveDesign2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF5
        mn_SaveDesign2.SharedPropsInternal.Tag = "<LS:1347#>"
        Appearance215.Image = My.Resources.Resources.Save1
        mnSaveDesignAs1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance215
        mnSaveDesignAs1.SharedPropsInternal.Caption = "Uložit vzhled jako"
        mnSaveDesignAs1.SharedPropsInternal.Category = "Nastavení gridu"
        mnSaveDesignAs1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF6
        mnSaveDesignAs1.SharedPropsInternal.Tag = "<LS:1348#>"
        mn_Options1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Standard
        Appearance216.Image = My.Resources.Resources.Options_16
        mn_Options1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance216
        mn_Options1.SharedPropsInternal.Caption = "Možnosti seznamu"
        mn_Options1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_Options1.SharedPropsInternal.Tag = "<LS:1350#>"
        Appearance218.Image = My.Resources.Resources.close_16_a
        Delete2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance218
        Delete2.SharedPropsInternal.Caption = "Odstranit vzhled"
        Delete2.SharedPropsInternal.Category = "Nastavení gridu"
        Delete2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF8
        Delete2.SharedPropsInternal.Tag = "<LS:1351#>"
        mnItemSeting.SharedPropsInternal.Caption = "mnItemColor"
        mnItemSeting.SharedPropsInternal.Category = "Nastavení gridu"
        mnItemSeting.SharedPropsInternal.Visible = False
        mnItemSeting.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mn_BackColor2, mn_ForeColor2})
        mn_BackColor1.SharedPropsInternal.Caption = "Barva pozadí"
        mn_BackColor1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_BackColor1.SharedPropsInternal.MergeType = Infragistics.Win.UltraWinToolbars.MenuMergeType.Add
        mn_BackColor1.SharedPropsInternal.ShowInCustomizer = False
        mn_BackColor1.SharedPropsInternal.Tag = "<LS:1353#>"
        mn_ForeColor.SharedPropsInternal.Caption = "Barva textu"
        mn_ForeColor.SharedPropsInternal.Category = "Nastavení gridu"
        mn_ForeColor.SharedPropsInternal.Tag = "<LS:1354#>"
        ClearFilters1.SharedPropsInternal.Caption = "Zrušit všechny filtry"
        ClearFilters1.SharedPropsInternal.Category = "Nastavení gridu"
        ClearFilters1.SharedPropsInternal.Tag = "<LS:1370#>"
        CboList1.SharedPropsInternal.Caption = "Seznam:"
        CboList1.ValueList = ValueList17
        Stav.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        Stav.OptionSetKey = "TopSelect"
        Stav.SharedPropsInternal.Caption = "100 položek"
        Stateuttontool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        Stateuttontool1.OptionSetKey = "TopSelect"
        Stateuttontool1.SharedPropsInternal.Caption = "1 000 položek"
        StateButtonTool12.Checked = True
        StateButtonTool12.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool12.OptionSetKey = "TopSelect"
        StateButtonTool12.SharedPropsInternal.Caption = "5 000 položek"
        StateButtonTool13.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool13.OptionSetKey = "TopSelect"
        StateButtonTool13.SharedPropsInternal.Caption = "10 000 položek"
        v30000.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        v30000.OptionSetKey = "TopSelect"
        v30000.SharedPropsInternal.Caption = "30 000 položek"
        StateButtonTool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool1.OptionSetKey = "TopSelect"
        StateButtonTool1.SharedPropsInternal.Caption = "50 000 položek"
        StateButtonTool8.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool8.OptionSetKey = "TopSelect"
        StateButtonTool8.SharedPropsInternal.Caption = "100 000 položek"
        StateButtonTool2.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool2.OptionSetKey = "TopSelect"
        StateButtonTool2.SharedPropsInternal.Caption = "200 000 položek"
        StateButtonTool3.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool3.OptionSetKey = "TopSelect"
        StateButtonTool3.SharedPropsInternal.Caption = "500 000 položek"
        StateButtonTool7.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool7.OptionSetKey = "TopSelect"
        StateButtonTool7.SharedPropsInternal.Caption = "Všechny položky"
        mnTopSelect.SharedPropsInternal.Caption = "mnTopSelect"
        StateButtonTool4.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool5.InstanceProps.IsFirstInGroup = True
        StateButtonTool5.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool6.Checked = True
        StateButtonTool6.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool9.InstanceProps.IsFirstInGroup = True
        StateButtonTool9.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool10.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool11.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool14.InstanceProps.IsFirstInGroup = True
        StateButtonTool14.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool15.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool16.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool17.InstanceProps.IsFirstInGroup = True
        StateButtonTool17.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        mnTopSelect.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool4, StateButtonTool5, StateButtonTool6, StateButtonTool9, StateButtonTool10, StateButtonTool11, StateButtonTool14, StateButtonTool15, StateButtonTool16, StateButtonTool17})
        Appearance285.Image = My.Resources.Resources.Datasource_Copy
        CopyToOther.SharedPropsInternal.AppearancesSmall.Appearance = Appearance285
        CopyToOther.SharedPropsInternal.Caption = "Zkopírovat jinému uživateli"
        CopyToOther.SharedPropsInternal.Category = "Nastavení gridu"
        Appearance76.ForeColor = System.Drawing.Color.Gray
        SavedLayouts1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance76
        SavedLayouts1.SharedPropsInternal.Caption = "Uložené vzhledy:"
        SavedLayouts1.SharedPropsInternal.Category = "Nastavení gridu"
        Appearance77.Image = My.Resources.Resources.Pen
        Rename1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance77
        Rename1.SharedPropsInternal.Caption = "Přejmenovat"
        Rename1.SharedPropsInternal.Category = "Nastavení gridu"
        Me.umVzhled.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Vzhled1, mn_Columns1, mn_SaveDesign2, mnSaveDesignAs1, mn_Options1, Delete2, mnItemSeting, mn_BackColor1, mn_ForeColor, ClearFilters1, CboList1, Stav, Stateuttontool1, StateButtonTool12, StateButtonTool13, v30000, StateButtonTool1, StateButtonTool8, StateButtonTool2, StateButtonTool3, StateButtonTool7, mnTopSelect, CopyToOther, SavedLayouts1, Rename1})
        '
        'pnFormButtons
        '
        Me.pnFormButtons.BackColor = System.Drawing.Color.Transparent
        Me.pnFormButtons.Controls.Add(Me.Panel1)
        Me.pnFormButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnFormButtons.Location = New System.Drawing.Point(1144, 0)
        Me.pnFormButtons.Name = "pnFormButtons"
        Me.pnFormButtons.Size = New System.Drawing.Size(25, 49)
        Me.pnFormButtons.TabIndex = 295
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnFly)
        Me.Panel1.Controls.Add(Me.btnLock)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(25, 49)
        Me.Panel1.TabIndex = 2
        '
        'btnFly
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Webdings"
        Appearance1.FontData.SizeInPoints = 8.0!
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Appearance1.Image = My.Resources.Resources.win_zoomout
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFly.Appearance = Appearance1
        Me.btnFly.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnFly.Dock = System.Windows.Forms.DockStyle.Top
        Appearance81.BorderColor = System.Drawing.Color.Transparent
        Appearance81.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnFly.HotTrackAppearance = Appearance81
        Me.btnFly.Location = New System.Drawing.Point(0, 0)
        Me.btnFly.Name = "btnFly"
        Me.btnFly.ShowFocusRect = False
        Me.btnFly.ShowOutline = False
        Me.btnFly.Size = New System.Drawing.Size(25, 24)
        Me.btnFly.TabIndex = 0
        Me.btnFly.TabStop = False
        ToolTipInfo20.ToolTipText = "Vyjmout do samostatného okna"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnFly, ToolTipInfo20)
        Me.btnFly.UseAppStyling = False
        Me.btnFly.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFly.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLock
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Webdings"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.Gray
        Appearance2.Image = My.Resources.Resources.win_zoomin
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnLock.Appearance = Appearance2
        Me.btnLock.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnLock.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance3.BorderColor = System.Drawing.Color.Transparent
        Appearance3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnLock.HotTrackAppearance = Appearance3
        Me.btnLock.Location = New System.Drawing.Point(0, 25)
        Me.btnLock.Name = "btnLock"
        Me.btnLock.ShowFocusRect = False
        Me.btnLock.ShowOutline = False
        Me.btnLock.Size = New System.Drawing.Size(25, 24)
        Me.btnLock.TabIndex = 1
        Me.btnLock.TabStop = False
        ToolTipInfo21.ToolTipText = "Ukotvit v rámci hlavního okna"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnLock, ToolTipInfo21)
        Me.btnLock.UseAppStyling = False
        Me.btnLock.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLock.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'imgImage
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.imgImage.Appearance = Appearance4
        Me.imgImage.BackColor = System.Drawing.Color.Transparent
        Me.imgImage.BorderShadowColor = System.Drawing.Color.Empty
        Me.imgImage.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgImage.Location = New System.Drawing.Point(0, 0)
        Me.imgImage.Name = "imgImage"
        Me.imgImage.Padding = New System.Drawing.Size(5, 5)
        Me.imgImage.Size = New System.Drawing.Size(45, 49)
        Me.imgImage.TabIndex = 0
        Me.imgImage.Visible = False
        '
        'UltraLabel2
        '
        Appearance112.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance112.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance112.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance112
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 49)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(1169, 1)
        Me.UltraLabel2.TabIndex = 292
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'IxlezaCaption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Name = "IxlezaCaption"
        Me.Size = New System.Drawing.Size(1169, 50)
        Me.Panel4.ResumeLayout(False)
        Me.pnDateOptions.ClientArea.ResumeLayout(False)
        Me.pnDateOptions.ResumeLayout(False)
        CType(Me.lstColumnsDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDateOptions_OR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnSearchOptions.ClientArea.ResumeLayout(False)
        Me.pnSearchOptions.ResumeLayout(False)
        CType(Me.lstColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnDatum.ResumeLayout(False)
        Me.pnDatum.PerformLayout()
        CType(Me.dtTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnDatesCheckHolder.ClientArea.ResumeLayout(False)
        Me.pnDatesCheckHolder.ResumeLayout(False)
        CType(Me.chkDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_search.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.PerformLayout()
        Me.UltraPanel2.ResumeLayout(False)
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnSearchOptions_Separator.ResumeLayout(False)
        Me.pnVzhled.ClientArea.ResumeLayout(False)
        Me.pnVzhled.ResumeLayout(False)
        CType(Me.umVzhled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFormButtons.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDesc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pn_search As System.Windows.Forms.Panel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnSearchOptions As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents pnSearchOptions As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraOptionSet1 As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lstColumns As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraPopupControlContainer1 As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents btnSearchOptions_Separator As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents imgImage As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnDatum As System.Windows.Forms.Panel
    Friend WithEvents dtTo As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dtFrom As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents UltraDropDownButton1 As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents pnDatesCheckHolder As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents chkDateTo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDateFrom As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnDateSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnDateOptions As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lstColumnsDate As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraPopupControlContainer2 As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents chkDateOptions_OR As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraDropDownButton2 As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents btnFly As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLock As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnFormButtons As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents btnTopSelect As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents umVzhled As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ChkCtvrtleti As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkUCTRok As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnVzhled As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents CtlVzhled1 As Core.ctlVzhled

End Class
