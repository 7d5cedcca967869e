<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintLibrary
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nazev")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Band 1")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 1", 0)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SkupinaID")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nazev")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ikona")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Popis")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintLibrary))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_popUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_popUp")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Run")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_Nastroje")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenerovatDenik_Obdobi")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Predkontace_Ucetnich_Pohybu")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GenerovatDenik_Obdobi")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Predkontace_Ucetnich_Pohybu")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Otevřít")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PrvDoklad")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("UctDoklad")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("UctDoklad")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PrvDoklad")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tisk")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Run")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_popUp")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_popUp")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Tisk")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.AxFindBar1 = New AXFindBar()
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.TbcDodavatel = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraToolbarsDockArea1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbcDodavatel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcDodavatel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Grd)
        Me.UltraTabPageControl4.Controls.Add(Me.AxFindBar1)
        Me.UltraTabPageControl4.Controls.Add(Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left)
        Me.UltraTabPageControl4.Controls.Add(Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right)
        Me.UltraTabPageControl4.Controls.Add(Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom)
        Me.UltraTabPageControl4.Controls.Add(Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(286, 507)
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_popUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3})
        UltraGridBand1.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        UltraGridBand1.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        UltraGridBand1.UseRowLayout = True
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(31, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(33, 0)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Header.VisiblePosition = 2
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(180, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(37, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 4
        UltraGridColumn8.Header.VisiblePosition = 4
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(180, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8})
        UltraGridBand2.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        UltraGridBand2.UseRowLayout = True
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(1, 68, 208)
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 26)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(286, 453)
        Me.Grd.TabIndex = 250
        '
        'AxFindBar1
        '
        Me.AxFindBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.AxFindBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxFindBar1.DockControl = Nothing
        Me.AxFindBar1.FilterDate = False
        Me.AxFindBar1.FilterDateCheckVisible = False
        Me.AxFindBar1.FilterDateFrom = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateTo = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateVisible = False
        Me.AxFindBar1.FilterValue = False
        Me.AxFindBar1.FilterValueFrom = 0.0R
        Me.AxFindBar1.FilterValueTo = 0.0R
        Me.AxFindBar1.FilterValueVisible = False
        Me.AxFindBar1.FindButtonCaption = "Hledat"
        Me.AxFindBar1.FindButtonVisible = True
        Me.AxFindBar1.FindedText = ""
        Me.AxFindBar1.FindVisible = True
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = False
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = ""
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 0)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(286, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 244
        Me.AxFindBar1.TOPValue = AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 1
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2007
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        '_DenikUcetnichOperaci_Toolbars_Dock_Area_Left
        '
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.Name = "_DenikUcetnichOperaci_Toolbars_Dock_Area_Left"
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 479)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool1})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.False
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool5.SharedProps.Caption = "Nový"
        ButtonTool5.SharedProps.Tag = "<LS:323#>"
        ButtonTool6.SharedProps.Caption = "Otevřít"
        ButtonTool6.SharedProps.Tag = "<LS:324#>"
        ButtonTool7.SharedProps.Caption = "Odstranit"
        ButtonTool7.SharedProps.Tag = "<LS:325#>"
        PopupMenuTool2.SharedProps.Caption = "mn_popUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13})
        PopupMenuTool3.SharedProps.Caption = "Nástroje"
        PopupMenuTool3.SharedProps.Tag = "<LS:326#>"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool14, ButtonTool15})
        ButtonTool16.SharedProps.Caption = "Generovat deník za vybrané účetní období"
        ButtonTool16.SharedProps.Tag = "<LS:327#>"
        ButtonTool17.SharedProps.Caption = "Předkontace účetních pohybů za zvolené období"
        ButtonTool17.SharedProps.Tag = "<LS:328#>"
        ButtonTool18.SharedProps.Caption = "Aktualizovat"
        ButtonTool18.SharedProps.Tag = "<LS:329#>"
        PopupMenuTool4.SharedProps.Caption = "Otevřít"
        PopupMenuTool4.SharedProps.Tag = "<LS:330#>"
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool19, ButtonTool20})
        ButtonTool21.SharedProps.Caption = "Účetní doklad"
        ButtonTool21.SharedProps.Tag = "<LS:331#>"
        ButtonTool22.SharedProps.Caption = "Prvotní doklad"
        ButtonTool22.SharedProps.Tag = "<LS:332#>"
        ButtonTool23.SharedProps.Caption = "Export"
        ButtonTool23.SharedProps.Tag = "<LS:333#>"
        ButtonTool24.SharedProps.Caption = "Tisk"
        ButtonTool24.SharedProps.Tag = "<LS:334#>"
        ButtonTool25.SharedProps.Caption = "Náhled"
        ButtonTool25.SharedProps.Tag = "<LS:335#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, PopupMenuTool2, PopupMenuTool3, ButtonTool16, ButtonTool17, ButtonTool18, PopupMenuTool4, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25})
        '
        '_DenikUcetnichOperaci_Toolbars_Dock_Area_Right
        '
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(286, 0)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.Name = "_DenikUcetnichOperaci_Toolbars_Dock_Area_Right"
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 479)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom
        '
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 479)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.Name = "_DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom"
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(286, 28)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_DenikUcetnichOperaci_Toolbars_Dock_Area_Top
        '
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.Name = "_DenikUcetnichOperaci_Toolbars_Dock_Area_Top"
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(286, 0)
        Me._DenikUcetnichOperaci_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.CrystalReportViewer1)
        Me.UltraTabPageControl1.Controls.Add(Me._UltraTabPageControl1_Toolbars_Dock_Area_Left)
        Me.UltraTabPageControl1.Controls.Add(Me._UltraTabPageControl1_Toolbars_Dock_Area_Right)
        Me.UltraTabPageControl1.Controls.Add(Me._UltraTabPageControl1_Toolbars_Dock_Area_Top)
        Me.UltraTabPageControl1.Controls.Add(Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(574, 509)
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UltraToolbarsManager2.SetContextMenuUltra(Me.CrystalReportViewer1, "mn_popUp")
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(574, 509)
        Me.CrystalReportViewer1.TabIndex = 1
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        '_UltraTabPageControl1_Toolbars_Dock_Area_Left
        '
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.Name = "_UltraTabPageControl1_Toolbars_Dock_Area_Left"
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 509)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'UltraToolbarsManager2
        '
        Me.UltraToolbarsManager2.DesignerFlags = 1
        Me.UltraToolbarsManager2.DockWithinContainer = Me.UltraTabPageControl1
        Me.UltraToolbarsManager2.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager2.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        ButtonTool26.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool26, PopupMenuTool5})
        UltraToolbar2.Text = "Tools"
        UltraToolbar2.Visible = False
        Me.UltraToolbarsManager2.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Me.UltraToolbarsManager2.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.False
        Me.UltraToolbarsManager2.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        Me.UltraToolbarsManager2.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager2.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool6.SharedProps.Caption = "mn_popUp"
        PopupMenuTool6.SharedProps.Visible = False
        ButtonTool27.InstanceProps.IsFirstInGroup = True
        ButtonTool28.InstanceProps.IsFirstInGroup = True
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool27, ButtonTool28})
        ButtonTool29.SharedProps.Caption = "Aktualizovat"
        ButtonTool29.Tag = "<LS:336#>"
        ButtonTool30.SharedProps.Caption = "Export"
        ButtonTool30.Tag = "<LS:337#>"
        ButtonTool31.SharedProps.Caption = "Tisk"
        ButtonTool31.Tag = "<LS:338#>"
        Me.UltraToolbarsManager2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool6, ButtonTool29, ButtonTool30, ButtonTool31})
        '
        '_UltraTabPageControl1_Toolbars_Dock_Area_Right
        '
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(574, 0)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.Name = "_UltraTabPageControl1_Toolbars_Dock_Area_Right"
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 509)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_UltraTabPageControl1_Toolbars_Dock_Area_Top
        '
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.Name = "_UltraTabPageControl1_Toolbars_Dock_Area_Top"
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(574, 0)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager2
        '
        '_UltraTabPageControl1_Toolbars_Dock_Area_Bottom
        '
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 509)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.Name = "_UltraTabPageControl1_Toolbars_Dock_Area_Bottom"
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(574, 0)
        Me._UltraTabPageControl1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'TbcDodavatel
        '
        Me.TbcDodavatel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TbcDodavatel.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TbcDodavatel.Controls.Add(Me.UltraTabPageControl4)
        Me.TbcDodavatel.Location = New System.Drawing.Point(8, 8)
        Me.TbcDodavatel.Name = "TbcDodavatel"
        Me.TbcDodavatel.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TbcDodavatel.Size = New System.Drawing.Size(288, 528)
        Me.TbcDodavatel.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.NotePageFlat
        Me.TbcDodavatel.TabIndex = 301
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Tag = "<LS:321#>"
        UltraTab1.Text = "Seznam tiskopisů"
        Me.TbcDodavatel.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.TbcDodavatel.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(286, 507)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(304, 6)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(576, 530)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.NotePageFlat
        Me.UltraTabControl1.TabIndex = 302
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Tag = "<LS:322#>"
        UltraTab2.Text = "Náhled tiskopisu"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(574, 509)
        '
        'UltraToolbarsDockArea1
        '
        Me.UltraToolbarsDockArea1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea1.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea1.Name = "UltraToolbarsDockArea1"
        Me.UltraToolbarsDockArea1.Size = New System.Drawing.Size(0, 549)
        Me.UltraToolbarsDockArea1.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'UltraToolbarsDockArea2
        '
        Me.UltraToolbarsDockArea2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea2.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea2.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea2.Location = New System.Drawing.Point(888, 0)
        Me.UltraToolbarsDockArea2.Name = "UltraToolbarsDockArea2"
        Me.UltraToolbarsDockArea2.Size = New System.Drawing.Size(0, 549)
        Me.UltraToolbarsDockArea2.ToolbarsManager = Me.UltraToolbarsManager2
        '
        'FrmPrintLibrary
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(888, 549)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.TbcDodavatel)
        Me.Controls.Add(Me.UltraToolbarsDockArea2)
        Me.Controls.Add(Me.UltraToolbarsDockArea1)
        Me.Name = "FrmPrintLibrary"
        Me.Text = "Knihovna tiskopisů"
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbcDodavatel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcDodavatel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents TbcDodavatel As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _DenikUcetnichOperaci_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _DenikUcetnichOperaci_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _DenikUcetnichOperaci_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _DenikUcetnichOperaci_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AxFindBar1 As AXFindBar
    Friend WithEvents UltraToolbarsManager2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraToolbarsDockArea1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
