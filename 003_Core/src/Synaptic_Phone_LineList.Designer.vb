<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Phone_LineList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPhoneLine")
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("NexSpanLine")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NexSpanLog")
        Dim RefreshTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim SetingTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seting")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim LabelTool9 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Počet přihlášení :")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("autoelektrika")
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Mechanika")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seting")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPhoneLine")
        Dim KontaktTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddKontakt")
        Dim RefreshTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim AgentLoginTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AgentLogin")
        Dim AgentLogoutTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AgentLogout")
        Dim SetingTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seting")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("BtnAutoEvent", "")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddKontakt")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPhoneLine")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NexSpanLog")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ControlContainerTool3 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("NexSpanLine")
        Dim LabelTool8 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("autoelektrika")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool10 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Mechanika")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool11 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Počet přihlášení :")
        Dim AgentLoginTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AgentLogin")
        Dim AgentLogoutTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AgentLogout")
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Stav")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Kontakt")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Uzivatel")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ikona")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Linka")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Uzivatel")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stav")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Text")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cas")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New Core.IxleZaGrid
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ImgNoTiminig = New System.Windows.Forms.PictureBox
        Me.ImgTiming = New System.Windows.Forms.PictureBox
        Me.ImgPink = New System.Windows.Forms.PictureBox
        Me.ImgRed = New System.Windows.Forms.PictureBox
        Me.ImgGreen = New System.Windows.Forms.PictureBox
        Me.ImgPhone = New System.Windows.Forms.PictureBox
        Me.cboNexSpanLines = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.pnlQuequesWaiting = New System.Windows.Forms.Panel
        Me.lblQueueCount = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Synaptic_Phone_LineDetail1 = New Synaptic_Phone_LineDetail
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgNoTiminig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgTiming, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNexSpanLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlQuequesWaiting.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Left"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 295)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar.DockedColumn = 0
        _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar.DockedRow = 0
        PopupMenuTool6.InstanceProps.IsFirstInGroup = True
        ControlContainerTool1.ControlName = "cboNexSpanLines"
        ControlContainerTool1.InstanceProps.Width = 118
        SetingTool2.InstanceProps.IsFirstInGroup = True
        _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool6, ControlContainerTool1, ButtonTool9, RefreshTool2, SetingTool2, PopupMenuTool3, LabelTool9, LabelTool1, LabelTool3})
        _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        _Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {_Synaptic_Phone_List_Toolbars_Dock_Area_Left_Toolbar})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Appearance2.Image = Global.Core.My.Resources.Resources.RefreshB_16
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool1.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool1.SharedPropsInternal.Tag = "<LS:309#>"
        Appearance3.Image = Global.Core.My.Resources.Resources.Admin_tools
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool2.SharedPropsInternal.Caption = "Nastavení"
        ButtonTool2.SharedPropsInternal.Spring = True
        ButtonTool2.SharedPropsInternal.Tag = "<LS:310#>"
        ButtonTool3.SharedPropsInternal.Caption = "Nastavit zákazníka"
        ButtonTool3.SharedPropsInternal.Tag = "<LS:311#>"
        PopupMenuTool1.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool1.SharedPropsInternal.Visible = False
        PopupMenuTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        RefreshTool3.InstanceProps.IsFirstInGroup = True
        SetingTool1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool18, PopupMenuTool4, ButtonTool17, RefreshTool3, AgentLoginTool1, AgentLogoutTool1, SetingTool1})
        StateButtonTool1.Checked = True
        StateButtonTool1.SharedPropsInternal.Caption = "Automaticky nastavit zákazníka"
        StateButtonTool1.SharedPropsInternal.Tag = "<LS:312#>"
        KontaktTool1.SharedPropsInternal.Caption = "Uložit telefonní číslo k zákazníkovi"
        KontaktTool1.SharedPropsInternal.Tag = "<LS:313#>"
        Appearance4.Image = Global.Core.My.Resources.Resources.StopHS
        PopupMenuTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        PopupMenuTool2.SharedPropsInternal.Caption = "mnPhoneLine"
        Appearance11.Image = Global.Core.My.Resources.Resources.StopHS
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool4.SharedPropsInternal.Caption = "NexSpanLog"
        ControlContainerTool3.ControlName = "cboNexSpanLines"
        ControlContainerTool3.SharedPropsInternal.Width = 118
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Appearance13.FontData.SizeInPoints = 20.0!
        LabelTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        LabelTool8.SharedPropsInternal.Caption = "Skupina 1"
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Arial"
        Appearance14.FontData.SizeInPoints = 20.0!
        LabelTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        LabelTool10.SharedPropsInternal.Caption = "Skupina2"
        LabelTool11.SharedPropsInternal.Caption = "Počet přihlášení :"
        LabelTool11.SharedPropsInternal.Spring = True
        AgentLoginTool2.SharedPropsInternal.Caption = "Přihlásit do skupiny"
        AgentLogoutTool2.SharedPropsInternal.Caption = "Odhlásit ze skupiny"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, PopupMenuTool1, StateButtonTool1, KontaktTool1, PopupMenuTool2, ButtonTool4, ControlContainerTool3, LabelTool8, LabelTool10, LabelTool11, AgentLoginTool2, AgentLogoutTool2})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand1.ColHeaderLines = 2
        UltraGridBand1.ColHeadersVisible = False
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Hidden = True
        UltraGridColumn6.Header.VisiblePosition = 3
        UltraGridColumn6.Hidden = True
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(36, 0)
        UltraGridColumn5.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 20)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 4
        UltraGridColumn5.Width = 105
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Width = 110
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(176, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.Width = 102
        UltraGridColumn2.Header.VisiblePosition = 7
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(271, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 6
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 102
        UltraGridColumn9.DefaultCellValue = " "
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(27, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 4
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(71, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.Width = 99
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn3, UltraGridColumn4, UltraGridColumn6, UltraGridColumn5, UltraGridColumn7, UltraGridColumn8, UltraGridColumn2, UltraGridColumn9, UltraGridColumn10})
        UltraGridBand1.IndentationGroupByRow = 25
        UltraGridBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.MaxColScrollRegions = 1
        Me.Grd.DisplayLayout.MaxRowScrollRegions = 1
        Me.Grd.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.AllowAll
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.AllowAll
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Vertical
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.AllowAll
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Me.Grd.DisplayLayout.Override.FilterComparisonStyle = Infragistics.Win.UltraWinGrid.FilterComparisonStyle.[String]
        Me.Grd.DisplayLayout.Override.FilterComparisonType = Infragistics.Win.UltraWinGrid.FilterComparisonType.CaseSensitive
        Me.Grd.DisplayLayout.Override.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
        Me.Grd.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
        Me.Grd.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.Grd.DisplayLayout.Override.GroupBySummaryDisplayStyle = Infragistics.Win.UltraWinGrid.GroupBySummaryDisplayStyle.SummaryCells
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Right"
        Me.Grd.DisplayLayout.Override.GroupBySummaryValueAppearance = Appearance1
        Me.Grd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.Grd.DisplayLayout.Override.NullText = ""
        Me.Grd.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.Grd.DisplayLayout.Override.RowFilterMode = Infragistics.Win.UltraWinGrid.RowFilterMode.AllRowsInBand
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.Grd.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.Grd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.IsSuspended = False
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(518, 137)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 6
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        Me.Grd.ViewAddButton = False
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(518, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Right"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 295)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Top"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(518, 28)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 323)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(518, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ImgNoTiminig
        '
        Me.ImgNoTiminig.Image = Global.Core.My.Resources.Resources.ChronoSyncGray_16
        Me.ImgNoTiminig.Location = New System.Drawing.Point(248, 133)
        Me.ImgNoTiminig.Name = "ImgNoTiminig"
        Me.ImgNoTiminig.Size = New System.Drawing.Size(36, 36)
        Me.ImgNoTiminig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgNoTiminig.TabIndex = 16
        Me.ImgNoTiminig.TabStop = False
        Me.ImgNoTiminig.Visible = False
        '
        'ImgTiming
        '
        Me.ImgTiming.Image = Global.Core.My.Resources.Resources.ChronoSync_16
        Me.ImgTiming.Location = New System.Drawing.Point(206, 133)
        Me.ImgTiming.Name = "ImgTiming"
        Me.ImgTiming.Size = New System.Drawing.Size(36, 36)
        Me.ImgTiming.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgTiming.TabIndex = 15
        Me.ImgTiming.TabStop = False
        Me.ImgTiming.Visible = False
        '
        'ImgPink
        '
        Me.ImgPink.Image = Global.Core.My.Resources.Resources.Phone_32x32_Pink
        Me.ImgPink.Location = New System.Drawing.Point(206, 91)
        Me.ImgPink.Name = "ImgPink"
        Me.ImgPink.Size = New System.Drawing.Size(36, 36)
        Me.ImgPink.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPink.TabIndex = 10
        Me.ImgPink.TabStop = False
        Me.ImgPink.Visible = False
        '
        'ImgRed
        '
        Me.ImgRed.Image = Global.Core.My.Resources.Resources.Phone_32x32
        Me.ImgRed.Location = New System.Drawing.Point(164, 91)
        Me.ImgRed.Name = "ImgRed"
        Me.ImgRed.Size = New System.Drawing.Size(36, 36)
        Me.ImgRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgRed.TabIndex = 9
        Me.ImgRed.TabStop = False
        Me.ImgRed.Visible = False
        '
        'ImgGreen
        '
        Me.ImgGreen.BackColor = System.Drawing.Color.PaleGreen
        Me.ImgGreen.Image = Global.Core.My.Resources.Resources.Phone_32x32_Green
        Me.ImgGreen.Location = New System.Drawing.Point(122, 91)
        Me.ImgGreen.Name = "ImgGreen"
        Me.ImgGreen.Size = New System.Drawing.Size(36, 36)
        Me.ImgGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgGreen.TabIndex = 8
        Me.ImgGreen.TabStop = False
        Me.ImgGreen.Visible = False
        '
        'ImgPhone
        '
        Me.ImgPhone.Image = Global.Core.My.Resources.Resources.Phone_32x32_Grey
        Me.ImgPhone.Location = New System.Drawing.Point(80, 91)
        Me.ImgPhone.Name = "ImgPhone"
        Me.ImgPhone.Size = New System.Drawing.Size(36, 36)
        Me.ImgPhone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPhone.TabIndex = 7
        Me.ImgPhone.TabStop = False
        Me.ImgPhone.Visible = False
        '
        'cboNexSpanLines
        '
        Me.cboNexSpanLines.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboNexSpanLines.Location = New System.Drawing.Point(206, 257)
        Me.cboNexSpanLines.Name = "cboNexSpanLines"
        Me.cboNexSpanLines.Size = New System.Drawing.Size(118, 21)
        Me.cboNexSpanLines.TabIndex = 31
        '
        'pnlQuequesWaiting
        '
        Me.pnlQuequesWaiting.Controls.Add(Me.lblQueueCount)
        Me.pnlQuequesWaiting.Controls.Add(Me.UltraLabel1)
        Me.pnlQuequesWaiting.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlQuequesWaiting.Location = New System.Drawing.Point(0, 127)
        Me.pnlQuequesWaiting.Name = "pnlQuequesWaiting"
        Me.pnlQuequesWaiting.Size = New System.Drawing.Size(518, 38)
        Me.pnlQuequesWaiting.TabIndex = 36
        '
        'lblQueueCount
        '
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.SizeInPoints = 12.0!
        Me.lblQueueCount.Appearance = Appearance12
        Me.lblQueueCount.AutoSize = True
        Me.lblQueueCount.Location = New System.Drawing.Point(180, 5)
        Me.lblQueueCount.Name = "lblQueueCount"
        Me.lblQueueCount.Size = New System.Drawing.Size(15, 21)
        Me.lblQueueCount.TabIndex = 1
        Me.lblQueueCount.Text = "0"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(3, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(180, 14)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Počet čekajících hovorů ve frontě :"
        '
        'Synaptic_Phone_LineDetail1
        '
        Me.Synaptic_Phone_LineDetail1.BackColor = System.Drawing.Color.Transparent
        Me.Synaptic_Phone_LineDetail1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Synaptic_Phone_LineDetail1.Location = New System.Drawing.Point(0, 165)
        Me.Synaptic_Phone_LineDetail1.Name = "Synaptic_Phone_LineDetail1"
        Me.Synaptic_Phone_LineDetail1.Size = New System.Drawing.Size(518, 158)
        Me.Synaptic_Phone_LineDetail1.TabIndex = 21
        Me.Synaptic_Phone_LineDetail1.Visible = False
        '
        'Synaptic_Phone_LineList
        '
        Me.Controls.Add(Me.pnlQuequesWaiting)
        Me.Controls.Add(Me.cboNexSpanLines)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.Synaptic_Phone_LineDetail1)
        Me.Controls.Add(Me.ImgNoTiminig)
        Me.Controls.Add(Me.ImgTiming)
        Me.Controls.Add(Me.ImgPink)
        Me.Controls.Add(Me.ImgRed)
        Me.Controls.Add(Me.ImgGreen)
        Me.Controls.Add(Me.ImgPhone)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Phone_LineList"
        Me.Size = New System.Drawing.Size(518, 323)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgNoTiminig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgTiming, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNexSpanLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQuequesWaiting.ResumeLayout(False)
        Me.pnlQuequesWaiting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents ImgPhone As System.Windows.Forms.PictureBox
    Friend WithEvents ImgGreen As System.Windows.Forms.PictureBox
    Friend WithEvents ImgRed As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPink As System.Windows.Forms.PictureBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ImgNoTiminig As System.Windows.Forms.PictureBox
    Friend WithEvents ImgTiming As System.Windows.Forms.PictureBox
    Friend WithEvents Synaptic_Phone_LineDetail1 As Synaptic_Phone_LineDetail
    Friend WithEvents cboNexSpanLines As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pnlQuequesWaiting As System.Windows.Forms.Panel
    Friend WithEvents lblQueueCount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
