<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVzhled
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SelectedLayout")
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("TopSelect")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("SavedLayouts")
        Dim PopupControlContainerTool1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim PopupControlContainerTool2 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToOther")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupControlContainerTool3 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupControlContainerTool4 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnItemSeting")
        Dim PopupControlContainerTool5 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim PopupControlContainerTool6 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim PopupControlContainerTool7 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim PopupControlContainerTool8 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100", "TopSelect")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v1000", "TopSelect")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v5000", "TopSelect")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v10000", "TopSelect")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v30000", "TopSelect")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v50000", "TopSelect")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100000", "TopSelect")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v200000", "TopSelect")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v500000", "TopSelect")
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v_-1", "TopSelect")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnTopSelect")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100", "TopSelect")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v1000", "TopSelect")
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v5000", "TopSelect")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v10000", "TopSelect")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v30000", "TopSelect")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v50000", "TopSelect")
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v100000", "TopSelect")
        Dim StateButtonTool18 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v200000", "TopSelect")
        Dim StateButtonTool19 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v500000", "TopSelect")
        Dim StateButtonTool20 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("v_-1", "TopSelect")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToOther")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("SavedLayouts")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Rename")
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
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDateSelection")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Me.btnVzhled = New Infragistics.Win.Misc.UltraDropDownButton
        Me.umVzhled = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel6_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.Cbo_Ctvrtleti = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraCurrencyEditor3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraCurrencyEditor4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.pn_GridOptions = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.nmFontSize = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.CboPosun = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ChkLocking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkAutoFit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkFilteringRow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkFiltering = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkGroupBy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.CboUCTRok = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.pn_Columns = New System.Windows.Forms.Panel
        Me.LstSloupce = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblSelectedCol = New Infragistics.Win.Misc.UltraLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.cp_ForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.cp_BackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker
        Me._Panel6_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel6_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel6_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel6_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraPopupControlContainer1 = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.UltraPopupControlContainer2 = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.umVzhled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel6_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel6_Fill_Panel.SuspendLayout()
        CType(Me.Cbo_Ctvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCurrencyEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCurrencyEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_GridOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nmFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPosun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkLocking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkAutoFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFilteringRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkFiltering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Columns.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnVzhled
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.BackColor2 = System.Drawing.Color.Transparent
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BorderColor = System.Drawing.Color.Transparent
        Appearance1.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance1.FontData.SizeInPoints = 8.0!
        Appearance1.Image = My.Resources.Resources.offline_16
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.btnVzhled.Appearance = Appearance1
        Me.btnVzhled.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnVzhled.Enabled = False
        Me.btnVzhled.Location = New System.Drawing.Point(3, 3)
        Me.btnVzhled.Name = "btnVzhled"
        Me.btnVzhled.PopupItemKey = "Vzhled"
        Me.btnVzhled.PopupItemProvider = Me.umVzhled
        Me.btnVzhled.ShowFocusRect = False
        Me.btnVzhled.ShowOutline = False
        Me.btnVzhled.Size = New System.Drawing.Size(75, 22)
        Me.btnVzhled.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnVzhled.TabIndex = 0
        Me.btnVzhled.TabStop = False
        Me.btnVzhled.Text = "Vzhled"
        Me.btnVzhled.UseAppStyling = False
        Me.btnVzhled.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'umVzhled
        '
        Me.umVzhled.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2.BackGradientStyle = CType(23, Infragistics.Win.GradientStyle)
        Me.umVzhled.Appearance = Appearance2
        Me.umVzhled.DesignerFlags = 1
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance3.BackGradientStyle = CType(23, Infragistics.Win.GradientStyle)
        Me.umVzhled.DockAreaAppearance = Appearance3
        Me.umVzhled.DockWithinContainer = Me.Panel6
        Me.umVzhled.LockToolbars = True
        Me.umVzhled.MdiMergeable = False
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.umVzhled.MenuSettings.Appearance = Appearance4
        OptionSet1.AllowAllUp = False
        Me.umVzhled.OptionSets.Add(OptionSet1)
        Me.umVzhled.OptionSets.Add(OptionSet2)
        Me.umVzhled.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.umVzhled.ShowFullMenusDelay = 0
        Me.umVzhled.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ShowQuickCustomizeButton = False
        Me.umVzhled.Style = CType(6, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        Me.umVzhled.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.umVzhled.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.umVzhled.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.umVzhled.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.umVzhled.ToolbarSettings.ToolAppearance = Appearance5
        Me.umVzhled.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        PopupMenuTool1.AllowTearaway = True
        PopupMenuTool1.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[False]
        PopupMenuTool1.Settings.PopupStyle = CType(1, Infragistics.Win.UltraWinToolbars.PopupStyle)
        PopupMenuTool1.Settings.SideStripImagePadding = 0
        PopupMenuTool1.Settings.SideStripText = "Nastavení vzhledu"
        PopupMenuTool1.Settings.SideStripWidth = 15
        PopupMenuTool1.SharedPropsInternal.Caption = "Vzhled"
        PopupMenuTool1.SharedPropsInternal.Category = "Nastavení gridu"
        PopupMenuTool1.SharedPropsInternal.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        PopupMenuTool1.SharedPropsInternal.Enabled = False
        PopupMenuTool1.SharedPropsInternal.Spring = True
        PopupMenuTool1.SharedPropsInternal.Tag = "<LS:1345#>"
        PopupControlContainerTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {LabelTool1, PopupControlContainerTool1, PopupControlContainerTool2, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
        PopupControlContainerTool3.ControlName = "pn_Columns"
        PopupControlContainerTool3.DropDownArrowStyle = CType(2, Infragistics.Win.UltraWinToolbars.DropDownArrowStyle)
        Appearance6.Image = My.Resources.Resources.Options_16
        PopupControlContainerTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        PopupControlContainerTool3.SharedPropsInternal.Caption = "Výběr sloupců seznamu"
        PopupControlContainerTool3.SharedPropsInternal.Category = "Nastavení gridu"
        PopupControlContainerTool3.SharedPropsInternal.Tag = "<LS:1346#>"
        Appearance7.Image = My.Resources.Resources.Save1
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool7.SharedPropsInternal.Caption = "Uložit vzhled"
        ButtonTool7.SharedPropsInternal.Category = "Nastavení gridu"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF5
        ButtonTool7.SharedPropsInternal.Tag = "<LS:1347#>"
        Appearance8.Image = My.Resources.Resources.Save1
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool8.SharedPropsInternal.Caption = "Uložit vzhled jako"
        ButtonTool8.SharedPropsInternal.Category = "Nastavení gridu"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF6
        ButtonTool8.SharedPropsInternal.Tag = "<LS:1348#>"
        PopupControlContainerTool4.ControlName = "pn_GridOptions"
        PopupControlContainerTool4.DropDownArrowStyle = CType(2, Infragistics.Win.UltraWinToolbars.DropDownArrowStyle)
        Appearance9.Image = My.Resources.Resources.Options_16
        PopupControlContainerTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        PopupControlContainerTool4.SharedPropsInternal.Caption = "Možnosti seznamu"
        PopupControlContainerTool4.SharedPropsInternal.Category = "Nastavení gridu"
        PopupControlContainerTool4.SharedPropsInternal.Tag = "<LS:1350#>"
        Appearance10.Image = My.Resources.Resources.close_16_a
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool9.SharedPropsInternal.Caption = "Odstranit vzhled"
        ButtonTool9.SharedPropsInternal.Category = "Nastavení gridu"
        ButtonTool9.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF8
        ButtonTool9.SharedPropsInternal.Tag = "<LS:1351#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mnItemColor"
        PopupMenuTool2.SharedPropsInternal.Category = "Nastavení gridu"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupControlContainerTool5, PopupControlContainerTool6})
        PopupControlContainerTool7.SharedPropsInternal.Caption = "Barva pozadí"
        PopupControlContainerTool7.SharedPropsInternal.Category = "Nastavení gridu"
        PopupControlContainerTool7.SharedPropsInternal.MergeType = CType(1, Infragistics.Win.UltraWinToolbars.MenuMergeType)
        PopupControlContainerTool7.SharedPropsInternal.ShowInCustomizer = False
        PopupControlContainerTool7.SharedPropsInternal.Tag = "<LS:1353#>"
        PopupControlContainerTool8.SharedPropsInternal.Caption = "Barva textu"
        PopupControlContainerTool8.SharedPropsInternal.Category = "Nastavení gridu"
        PopupControlContainerTool8.SharedPropsInternal.Tag = "<LS:1354#>"
        ButtonTool10.SharedPropsInternal.Caption = "Zrušit všechny filtry"
        ButtonTool10.SharedPropsInternal.Category = "Nastavení gridu"
        ButtonTool10.SharedPropsInternal.Tag = "<LS:1370#>"
        ComboBoxTool1.SharedPropsInternal.Caption = "Seznam:"
        ComboBoxTool1.ValueList = ValueList1
        StateButtonTool1.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool1.OptionSetKey = "TopSelect"
        StateButtonTool1.SharedPropsInternal.Caption = "100 položek"
        StateButtonTool2.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool2.OptionSetKey = "TopSelect"
        StateButtonTool2.SharedPropsInternal.Caption = "1 000 položek"
        StateButtonTool3.Checked = True
        StateButtonTool3.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool3.OptionSetKey = "TopSelect"
        StateButtonTool3.SharedPropsInternal.Caption = "5 000 položek"
        StateButtonTool4.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool4.OptionSetKey = "TopSelect"
        StateButtonTool4.SharedPropsInternal.Caption = "10 000 položek"
        StateButtonTool5.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool5.OptionSetKey = "TopSelect"
        StateButtonTool5.SharedPropsInternal.Caption = "30 000 položek"
        StateButtonTool6.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool6.OptionSetKey = "TopSelect"
        StateButtonTool6.SharedPropsInternal.Caption = "50 000 položek"
        StateButtonTool7.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool7.OptionSetKey = "TopSelect"
        StateButtonTool7.SharedPropsInternal.Caption = "100 000 položek"
        StateButtonTool8.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool8.OptionSetKey = "TopSelect"
        StateButtonTool8.SharedPropsInternal.Caption = "200 000 položek"
        StateButtonTool9.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool9.OptionSetKey = "TopSelect"
        StateButtonTool9.SharedPropsInternal.Caption = "500 000 položek"
        StateButtonTool10.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool10.OptionSetKey = "TopSelect"
        StateButtonTool10.SharedPropsInternal.Caption = "Všechny položky"
        PopupMenuTool3.SharedPropsInternal.Caption = "mnTopSelect"
        StateButtonTool11.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool12.InstanceProps.IsFirstInGroup = True
        StateButtonTool12.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool13.Checked = True
        StateButtonTool13.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool14.InstanceProps.IsFirstInGroup = True
        StateButtonTool14.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool15.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool16.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool17.InstanceProps.IsFirstInGroup = True
        StateButtonTool17.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool18.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool19.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool20.InstanceProps.IsFirstInGroup = True
        StateButtonTool20.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool11, StateButtonTool12, StateButtonTool13, StateButtonTool14, StateButtonTool15, StateButtonTool16, StateButtonTool17, StateButtonTool18, StateButtonTool19, StateButtonTool20})
        Appearance11.Image = My.Resources.Resources.Datasource_Copy
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool11.SharedPropsInternal.Caption = "Zkopírovat jinému uživateli"
        ButtonTool11.SharedPropsInternal.Category = "Nastavení gridu"
        Appearance12.ForeColor = System.Drawing.Color.Gray
        LabelTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        LabelTool2.SharedPropsInternal.Caption = "Uložené vzhledy:"
        LabelTool2.SharedPropsInternal.Category = "Nastavení gridu"
        Appearance13.Image = My.Resources.Resources.Pen
        ButtonTool12.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool12.SharedPropsInternal.Caption = "Přejmenovat"
        ButtonTool12.SharedPropsInternal.Category = "Nastavení gridu"
        Me.umVzhled.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupControlContainerTool3, ButtonTool7, ButtonTool8, PopupControlContainerTool4, ButtonTool9, PopupMenuTool2, PopupControlContainerTool7, PopupControlContainerTool8, ButtonTool10, ComboBoxTool1, StateButtonTool1, StateButtonTool2, StateButtonTool3, StateButtonTool4, StateButtonTool5, StateButtonTool6, StateButtonTool7, StateButtonTool8, StateButtonTool9, StateButtonTool10, PopupMenuTool3, ButtonTool11, LabelTool2, ButtonTool12})
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel6_Fill_Panel)
        Me.Panel6.Controls.Add(Me._Panel6_Toolbars_Dock_Area_Left)
        Me.Panel6.Controls.Add(Me._Panel6_Toolbars_Dock_Area_Right)
        Me.Panel6.Controls.Add(Me._Panel6_Toolbars_Dock_Area_Top)
        Me.Panel6.Controls.Add(Me._Panel6_Toolbars_Dock_Area_Bottom)
        Me.Panel6.Location = New System.Drawing.Point(299, 21)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(680, 301)
        Me.Panel6.TabIndex = 297
        '
        'Panel6_Fill_Panel
        '
        '
        'Panel6_Fill_Panel.ClientArea
        '
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.Cbo_Ctvrtleti)
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.UltraCurrencyEditor3)
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.UltraCurrencyEditor4)
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.pn_GridOptions)
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.CboUCTRok)
        Me.Panel6_Fill_Panel.ClientArea.Controls.Add(Me.pn_Columns)
        Me.Panel6_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel6_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel6_Fill_Panel.Name = "Panel6_Fill_Panel"
        Me.Panel6_Fill_Panel.Size = New System.Drawing.Size(680, 301)
        Me.Panel6_Fill_Panel.TabIndex = 0
        '
        'Cbo_Ctvrtleti
        '
        Me.Cbo_Ctvrtleti.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.Cbo_Ctvrtleti.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.Cbo_Ctvrtleti.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.Cbo_Ctvrtleti.Location = New System.Drawing.Point(96, 8)
        Me.Cbo_Ctvrtleti.Name = "Cbo_Ctvrtleti"
        Me.Cbo_Ctvrtleti.Size = New System.Drawing.Size(72, 19)
        Me.Cbo_Ctvrtleti.TabIndex = 263
        '
        'UltraCurrencyEditor3
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor3.Appearance = Appearance14
        Me.UltraCurrencyEditor3.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor3.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraCurrencyEditor3.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor3.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor3.Name = "UltraCurrencyEditor3"
        Me.UltraCurrencyEditor3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor3.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor3.TabIndex = 255
        '
        'UltraCurrencyEditor4
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor4.Appearance = Appearance15
        Me.UltraCurrencyEditor4.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor4.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.UltraCurrencyEditor4.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor4.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor4.Name = "UltraCurrencyEditor4"
        Me.UltraCurrencyEditor4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor4.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor4.TabIndex = 256
        '
        'pn_GridOptions
        '
        Me.pn_GridOptions.BackColor = System.Drawing.Color.White
        Me.pn_GridOptions.Controls.Add(Me.Panel2)
        Me.pn_GridOptions.Controls.Add(Me.CboPosun)
        Me.pn_GridOptions.Controls.Add(Me.ChkLocking)
        Me.pn_GridOptions.Controls.Add(Me.ChkAutoFit)
        Me.pn_GridOptions.Controls.Add(Me.chkFilteringRow)
        Me.pn_GridOptions.Controls.Add(Me.ChkFiltering)
        Me.pn_GridOptions.Controls.Add(Me.ChkGroupBy)
        Me.pn_GridOptions.Location = New System.Drawing.Point(267, 84)
        Me.pn_GridOptions.Name = "pn_GridOptions"
        Me.pn_GridOptions.Size = New System.Drawing.Size(192, 141)
        Me.pn_GridOptions.TabIndex = 259
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.nmFontSize)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(192, 25)
        Me.Panel2.TabIndex = 262
        '
        'UltraLabel1
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 25)
        Me.UltraLabel1.TabIndex = 291
        Me.UltraLabel1.Tag = "<LS:1342#>"
        Me.UltraLabel1.Text = "Velikost fontu :"
        '
        'nmFontSize
        '
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Me.nmFontSize.Appearance = Appearance17
        Me.nmFontSize.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFontSize.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.nmFontSize.Dock = System.Windows.Forms.DockStyle.Right
        Me.nmFontSize.FormatString = "#0"
        Me.nmFontSize.Location = New System.Drawing.Point(120, 0)
        Me.nmFontSize.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmFontSize.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmFontSize.MaskInput = "nn"
        Me.nmFontSize.MaxValue = 26
        Me.nmFontSize.MinValue = 1
        Me.nmFontSize.Name = "nmFontSize"
        Me.nmFontSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmFontSize.Size = New System.Drawing.Size(72, 19)
        Me.nmFontSize.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nmFontSize.TabIndex = 346
        '
        'CboPosun
        '
        Me.CboPosun.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.CboPosun.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.CboPosun.Dock = System.Windows.Forms.DockStyle.Top
        Me.CboPosun.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboPosun.Location = New System.Drawing.Point(0, 90)
        Me.CboPosun.Name = "CboPosun"
        Me.CboPosun.Size = New System.Drawing.Size(192, 17)
        Me.CboPosun.TabIndex = 260
        '
        'ChkLocking
        '
        Me.ChkLocking.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkLocking.Location = New System.Drawing.Point(0, 72)
        Me.ChkLocking.Name = "ChkLocking"
        Me.ChkLocking.Size = New System.Drawing.Size(192, 18)
        Me.ChkLocking.TabIndex = 3
        Me.ChkLocking.Tag = "<LS:1341#>"
        Me.ChkLocking.Text = "Připínání sloupců"
        '
        'ChkAutoFit
        '
        Me.ChkAutoFit.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkAutoFit.Location = New System.Drawing.Point(0, 54)
        Me.ChkAutoFit.Name = "ChkAutoFit"
        Me.ChkAutoFit.Size = New System.Drawing.Size(192, 18)
        Me.ChkAutoFit.TabIndex = 1
        Me.ChkAutoFit.Tag = "<LS:1340#>"
        Me.ChkAutoFit.Text = "Automatická velikost sloupců"
        '
        'chkFilteringRow
        '
        Me.chkFilteringRow.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkFilteringRow.Location = New System.Drawing.Point(0, 36)
        Me.chkFilteringRow.Name = "chkFilteringRow"
        Me.chkFilteringRow.Size = New System.Drawing.Size(192, 18)
        Me.chkFilteringRow.TabIndex = 261
        Me.chkFilteringRow.Tag = "<LS:1339#>"
        Me.chkFilteringRow.Text = "  '----- zobrazit řádek filtrů"
        '
        'ChkFiltering
        '
        Me.ChkFiltering.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkFiltering.Location = New System.Drawing.Point(0, 18)
        Me.ChkFiltering.Name = "ChkFiltering"
        Me.ChkFiltering.Size = New System.Drawing.Size(192, 18)
        Me.ChkFiltering.TabIndex = 2
        Me.ChkFiltering.Tag = "<LS:1338#>"
        Me.ChkFiltering.Text = "Filtrování řádků"
        '
        'ChkGroupBy
        '
        Me.ChkGroupBy.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkGroupBy.Location = New System.Drawing.Point(0, 0)
        Me.ChkGroupBy.Name = "ChkGroupBy"
        Me.ChkGroupBy.Size = New System.Drawing.Size(192, 18)
        Me.ChkGroupBy.TabIndex = 0
        Me.ChkGroupBy.Tag = "<LS:1337#>"
        Me.ChkGroupBy.Text = "Zobrazit panel seskupení"
        '
        'CboUCTRok
        '
        Me.CboUCTRok.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboUCTRok.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboUCTRok.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboUCTRok.Location = New System.Drawing.Point(160, 8)
        Me.CboUCTRok.Name = "CboUCTRok"
        Me.CboUCTRok.Size = New System.Drawing.Size(56, 19)
        Me.CboUCTRok.TabIndex = 262
        '
        'pn_Columns
        '
        Me.pn_Columns.Controls.Add(Me.LstSloupce)
        Me.pn_Columns.Controls.Add(Me.UltraLabel3)
        Me.pn_Columns.Controls.Add(Me.LblSelectedCol)
        Me.pn_Columns.Controls.Add(Me.Panel5)
        Me.pn_Columns.Controls.Add(Me.Panel3)
        Me.pn_Columns.Location = New System.Drawing.Point(15, 12)
        Me.pn_Columns.Name = "pn_Columns"
        Me.pn_Columns.Size = New System.Drawing.Size(188, 264)
        Me.pn_Columns.TabIndex = 287
        '
        'LstSloupce
        '
        Me.LstSloupce.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstSloupce.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LstSloupce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstSloupce.FullRowSelect = True
        Me.LstSloupce.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LstSloupce.HideSelection = False
        Me.LstSloupce.LabelEdit = True
        Me.LstSloupce.Location = New System.Drawing.Point(0, 18)
        Me.LstSloupce.Name = "LstSloupce"
        Me.LstSloupce.Size = New System.Drawing.Size(188, 192)
        Me.LstSloupce.TabIndex = 257
        Me.LstSloupce.UseCompatibleStateImageBehavior = False
        Me.LstSloupce.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 157
        '
        'UltraLabel3
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance18.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance18
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(188, 18)
        Me.UltraLabel3.TabIndex = 289
        Me.UltraLabel3.Tag = "<LS:1333#>"
        Me.UltraLabel3.Text = "Seznam sloupců"
        Me.UltraLabel3.Visible = False
        '
        'LblSelectedCol
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance19.TextVAlignAsString = "Middle"
        Me.LblSelectedCol.Appearance = Appearance19
        Me.LblSelectedCol.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LblSelectedCol.Location = New System.Drawing.Point(0, 210)
        Me.LblSelectedCol.Name = "LblSelectedCol"
        Me.LblSelectedCol.Size = New System.Drawing.Size(188, 18)
        Me.LblSelectedCol.TabIndex = 288
        Me.LblSelectedCol.Tag = "<LS:1334#>"
        Me.LblSelectedCol.Text = "Nastavení sloupce : Doklad"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.cp_ForeColor)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 228)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(188, 18)
        Me.Panel5.TabIndex = 290
        '
        'Label3
        '
        Appearance20.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance20
        Me.Label3.BackColorInternal = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 290
        Me.Label3.Tag = "<LS:1335#>"
        Me.Label3.Text = "Text :"
        '
        'cp_ForeColor
        '
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.cp_ForeColor.Appearance = Appearance21
        Me.cp_ForeColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cp_ForeColor.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.cp_ForeColor.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cp_ForeColor.Dock = System.Windows.Forms.DockStyle.Right
        Me.cp_ForeColor.Location = New System.Drawing.Point(58, 0)
        Me.cp_ForeColor.Name = "cp_ForeColor"
        Me.cp_ForeColor.Size = New System.Drawing.Size(130, 19)
        Me.cp_ForeColor.TabIndex = 291
        Me.cp_ForeColor.Text = "Control"
        Me.cp_ForeColor.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.cp_BackColor)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 246)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(188, 18)
        Me.Panel3.TabIndex = 290
        '
        'Label4
        '
        Appearance22.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance22
        Me.Label4.BackColorInternal = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 18)
        Me.Label4.TabIndex = 290
        Me.Label4.Tag = "<LS:1336#>"
        Me.Label4.Text = "Pozadí :"
        '
        'cp_BackColor
        '
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.cp_BackColor.Appearance = Appearance23
        Me.cp_BackColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cp_BackColor.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.cp_BackColor.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.cp_BackColor.Dock = System.Windows.Forms.DockStyle.Right
        Me.cp_BackColor.Location = New System.Drawing.Point(58, 0)
        Me.cp_BackColor.Name = "cp_BackColor"
        Me.cp_BackColor.Size = New System.Drawing.Size(130, 19)
        Me.cp_BackColor.TabIndex = 292
        Me.cp_BackColor.Text = "Control"
        Me.cp_BackColor.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel6_Toolbars_Dock_Area_Left
        '
        Me._Panel6_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel6_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._Panel6_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel6_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel6_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel6_Toolbars_Dock_Area_Left.Name = "_Panel6_Toolbars_Dock_Area_Left"
        Me._Panel6_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 301)
        Me._Panel6_Toolbars_Dock_Area_Left.ToolbarsManager = Me.umVzhled
        '
        '_Panel6_Toolbars_Dock_Area_Right
        '
        Me._Panel6_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel6_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._Panel6_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel6_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel6_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(680, 0)
        Me._Panel6_Toolbars_Dock_Area_Right.Name = "_Panel6_Toolbars_Dock_Area_Right"
        Me._Panel6_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 301)
        Me._Panel6_Toolbars_Dock_Area_Right.ToolbarsManager = Me.umVzhled
        '
        '_Panel6_Toolbars_Dock_Area_Top
        '
        Me._Panel6_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel6_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._Panel6_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel6_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel6_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel6_Toolbars_Dock_Area_Top.Name = "_Panel6_Toolbars_Dock_Area_Top"
        Me._Panel6_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(680, 0)
        Me._Panel6_Toolbars_Dock_Area_Top.ToolbarsManager = Me.umVzhled
        '
        '_Panel6_Toolbars_Dock_Area_Bottom
        '
        Me._Panel6_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel6_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._Panel6_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel6_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel6_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 301)
        Me._Panel6_Toolbars_Dock_Area_Bottom.Name = "_Panel6_Toolbars_Dock_Area_Bottom"
        Me._Panel6_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(680, 0)
        Me._Panel6_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.umVzhled
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        ButtonTool13.SharedPropsInternal.Caption = "Dnes"
        ButtonTool14.SharedPropsInternal.Caption = "Poslední týden"
        ButtonTool15.SharedPropsInternal.Caption = "Poslední měsíc"
        ButtonTool16.SharedPropsInternal.Caption = "Poslední kvartál"
        ButtonTool17.SharedPropsInternal.Caption = "Poslední půlrok"
        ButtonTool18.SharedPropsInternal.Caption = "Poslední rok"
        ButtonTool19.SharedPropsInternal.Caption = "Od začátku měsíce"
        ButtonTool20.SharedPropsInternal.Caption = "Od začátku roku"
        PopupMenuTool4.SharedPropsInternal.Caption = "mnDateSelection"
        ButtonTool27.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, PopupMenuTool4})
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'ctlVzhled
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.btnVzhled)
        Me.Name = "ctlVzhled"
        Me.Size = New System.Drawing.Size(1022, 365)
        CType(Me.umVzhled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel6_Fill_Panel.ClientArea.PerformLayout()
        Me.Panel6_Fill_Panel.ResumeLayout(False)
        CType(Me.Cbo_Ctvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCurrencyEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCurrencyEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_GridOptions.ResumeLayout(False)
        Me.pn_GridOptions.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nmFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPosun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkLocking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkAutoFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFilteringRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkFiltering, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkGroupBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Columns.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnVzhled As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents umVzhled As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel6_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Public WithEvents Cbo_Ctvrtleti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraCurrencyEditor3 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraCurrencyEditor4 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents pn_GridOptions As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFontSize As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Public WithEvents CboPosun As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkLocking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkAutoFit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFilteringRow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkFiltering As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkGroupBy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents CboUCTRok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pn_Columns As System.Windows.Forms.Panel
    Friend WithEvents LstSloupce As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSelectedCol As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cp_ForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cp_BackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents _Panel6_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel6_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel6_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel6_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraPopupControlContainer1 As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents UltraPopupControlContainer2 As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

End Class
