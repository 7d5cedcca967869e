Partial Class Synaptic_Uhrady_Seznam
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AxFindBar1 As AXFindBar
    Friend WithEvents Grd_Ukoly As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ImgUser As System.Windows.Forms.PictureBox
    Friend WithEvents ImgSystem As System.Windows.Forms.PictureBox
    Friend WithEvents pc_img_Ok As System.Windows.Forms.PictureBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents pc_img_Err As System.Windows.Forms.PictureBox
    Friend WithEvents AxGridInfo1 As AXGridInfo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance12 As Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim PopupMenuTool29 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim PopupMenuTool30 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim PopupMenuTool31 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim PopupMenuTool32 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim PopupMenuTool33 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Uhrady_Seznam))
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        ButtonTool17 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        ButtonTool27 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        ButtonTool28 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        ButtonTool1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        PopupMenuTool29 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        ButtonTool9 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Appearance12 = New Infragistics.Win.Appearance
        ButtonTool10 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Appearance13 = New Infragistics.Win.Appearance
        ButtonTool11 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Appearance14 = New Infragistics.Win.Appearance
        PopupMenuTool30 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        ButtonTool2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        ButtonTool3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        ButtonTool18 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        ButtonTool21 = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        ButtonTool22 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        PopupMenuTool31 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Účetnictví")
        ButtonTool13 = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        ButtonTool14 = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Appearance15 = New Infragistics.Win.Appearance
        ButtonTool15 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Appearance16 = New Infragistics.Win.Appearance
        ButtonTool16 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Zauctovat")
        PopupMenuTool32 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_Dorovnat")
        ButtonTool19 = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        Appearance22 = New Infragistics.Win.Appearance
        PopupMenuTool33 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Účetnictví")
        ButtonTool20 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Zauctovat")
        Me.Grd_Ukoly = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ImgUser = New System.Windows.Forms.PictureBox
        Me.ImgSystem = New System.Windows.Forms.PictureBox
        Me.pc_img_Ok = New System.Windows.Forms.PictureBox
        Me.pc_img_Err = New System.Windows.Forms.PictureBox
        Me.AxGridInfo1 = New Core.AXGridInfo
        Me.AxFindBar1 = New Core.AXFindBar
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd_Ukoly, "mn_PopUp")
        '
        'Grd_Ukoly
        '
        Me.Grd_Ukoly.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand1.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.None
        UltraGridBand1.SummaryFooterCaption = ""
        Me.Grd_Ukoly.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd_Ukoly.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd_Ukoly.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd_Ukoly.DisplayLayout.InterBandSpacing = 10
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorWidth = 12
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingBefore = 0
        Me.Grd_Ukoly.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd_Ukoly.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd_Ukoly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Ukoly.Location = New System.Drawing.Point(0, 26)
        Me.Grd_Ukoly.Name = "Grd_Ukoly"
        Me.Grd_Ukoly.Size = New System.Drawing.Size(752, 376)
        Me.Grd_Ukoly.TabIndex = 285
        '
        'ImgUser
        '
        Me.ImgUser.Image = CType(resources.GetObject("ImgUser.Image"), System.Drawing.Image)
        Me.ImgUser.Location = New System.Drawing.Point(366, 174)
        Me.ImgUser.Name = "ImgUser"
        Me.ImgUser.Size = New System.Drawing.Size(20, 26)
        Me.ImgUser.TabIndex = 289
        Me.ImgUser.TabStop = False
        Me.ImgUser.Visible = False
        '
        'ImgSystem
        '
        Me.ImgSystem.Image = CType(resources.GetObject("ImgSystem.Image"), System.Drawing.Image)
        Me.ImgSystem.Location = New System.Drawing.Point(322, 171)
        Me.ImgSystem.Name = "ImgSystem"
        Me.ImgSystem.Size = New System.Drawing.Size(20, 26)
        Me.ImgSystem.TabIndex = 288
        Me.ImgSystem.TabStop = False
        Me.ImgSystem.Visible = False
        '
        'pc_img_Ok
        '
        Me.pc_img_Ok.Image = CType(resources.GetObject("pc_img_Ok.Image"), System.Drawing.Image)
        Me.pc_img_Ok.Location = New System.Drawing.Point(296, 355)
        Me.pc_img_Ok.Name = "pc_img_Ok"
        Me.pc_img_Ok.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Ok.TabIndex = 287
        Me.pc_img_Ok.TabStop = False
        Me.pc_img_Ok.Visible = False
        '
        'pc_img_Err
        '
        Me.pc_img_Err.Image = CType(resources.GetObject("pc_img_Err.Image"), System.Drawing.Image)
        Me.pc_img_Err.Location = New System.Drawing.Point(264, 355)
        Me.pc_img_Err.Name = "pc_img_Err"
        Me.pc_img_Err.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Err.TabIndex = 286
        Me.pc_img_Err.TabStop = False
        Me.pc_img_Err.Visible = False
        '
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.Grd_Ukoly
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 402)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(752, 18)
        Me.AxGridInfo1.TabIndex = 310
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'AxFindBar1
        '
        Me.AxFindBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.AxFindBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxFindBar1.DockControl = Nothing
        Me.AxFindBar1.FilterDate = False
        Me.AxFindBar1.FilterDateCheckVisible = True
        Me.AxFindBar1.FilterDateFrom = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateTo = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateVisible = True
        Me.AxFindBar1.FilterValue = False
        Me.AxFindBar1.FilterValueFrom = 0
        Me.AxFindBar1.FilterValueTo = 0
        Me.AxFindBar1.FilterValueVisible = True
        Me.AxFindBar1.FindButtonCaption = "Hledani"
        Me.AxFindBar1.FindButtonVisible = True
        Me.AxFindBar1.FindedText = ""
        Me.AxFindBar1.FindVisible = True
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = ""
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 0)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(752, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 0
        Me.AxFindBar1.TOPValue = Core.AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 12
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2006
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 420)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar4.DockedRow = 0
        ButtonTool27.InstanceProps.IsFirstInGroup = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool27, ButtonTool28, ButtonTool1, PopupMenuTool29})
        UltraToolbar4.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance12.Image = My.Resources.Resources._New
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool9.SharedProps.Caption = "Nová"
        ButtonTool9.SharedProps.Tag = "<LS:129#>"
        Appearance13.Image = My.Resources.Resources.Edit
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool10.SharedProps.Caption = "Otevřít"
        ButtonTool10.SharedProps.Tag = "<LS:130#>"
        Appearance14.Image = My.Resources.Resources.Delete
        ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool11.SharedProps.Caption = "Odstranit"
        ButtonTool11.SharedProps.Tag = "<LS:131#>"
        PopupMenuTool30.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool30.SharedProps.Visible = False
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        ButtonTool22.InstanceProps.IsFirstInGroup = True
        PopupMenuTool31.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool30.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool18, ButtonTool21, ButtonTool22, PopupMenuTool31, ButtonTool13})
        Appearance15.Image = My.Resources.Resources.RefreshB_16
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance15
        ButtonTool14.SharedProps.Caption = "Aktualizovat"
        ButtonTool14.SharedProps.Tag = "<LS:132#>"
        Appearance16.Image = My.Resources.Resources.Export
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance16
        ButtonTool15.SharedProps.Caption = "Export"
        ButtonTool15.SharedProps.Tag = "<LS:133#>"
        ButtonTool16.SharedProps.Caption = "Předkontovat a zaúčtovat vybrané úhrady"
        ButtonTool16.SharedProps.Tag = "<LS:134#>"
        PopupMenuTool32.SharedProps.Caption = "Dorovnání"
        PopupMenuTool32.SharedProps.Tag = "<LS:135#>"
        Appearance22.Image = My.Resources.Resources.Zastupce
        ButtonTool19.SharedProps.AppearancesSmall.Appearance = Appearance22
        ButtonTool19.SharedProps.Caption = "Otevřít doklad"
        ButtonTool19.SharedProps.Tag = "<LS:136#>"
        PopupMenuTool33.SharedProps.Caption = "Účetnictví"
        PopupMenuTool33.SharedProps.Tag = "<LS:137#>"
        PopupMenuTool33.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool20})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, PopupMenuTool30, ButtonTool14, ButtonTool15, ButtonTool16, PopupMenuTool32, ButtonTool19, PopupMenuTool33})
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(752, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 420)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(752, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 420)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(752, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Uhrady_Seznam
        '
        Me.Controls.Add(Me.Grd_Ukoly)
        Me.Controls.Add(Me.AxGridInfo1)
        Me.Controls.Add(Me.ImgSystem)
        Me.Controls.Add(Me.pc_img_Ok)
        Me.Controls.Add(Me.pc_img_Err)
        Me.Controls.Add(Me.AxFindBar1)
        Me.Controls.Add(Me.ImgUser)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Uhrady_Seznam"
        Me.Size = New System.Drawing.Size(752, 448)
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
