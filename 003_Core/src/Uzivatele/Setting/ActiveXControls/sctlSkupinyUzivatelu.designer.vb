Imports System.ComponentModel

Namespace Uzivatele.Setting.ActiveXControls
Partial Class sctlSkupinyUzivatelu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AxFindBar1 As Core.AXFindBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents img_Info As System.Windows.Forms.PictureBox
    Friend WithEvents imgKontrola As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMinus As System.Windows.Forms.PictureBox
    Public WithEvents Grd As Core.IxleZaGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlSkupinyUzivatelu))
        Dim UltraToolbar7 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tools")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Me.AxFindBar1 = New Core.AXFindBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.img_Info = New System.Windows.Forms.PictureBox
        Me.Grd = New Core.IxleZaGrid
        Me.AxGridInfo1 = New Core.AXGridInfo
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.imgKontrola = New System.Windows.Forms.PictureBox
        Me.ImgMinus = New System.Windows.Forms.PictureBox
        Me.ImgPlus = New System.Windows.Forms.PictureBox
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.GroupBox1.SuspendLayout()
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgKontrola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.AxFindBar1.FilterValueFrom = 0
        Me.AxFindBar1.FilterValueTo = 0
        Me.AxFindBar1.FilterValueVisible = False
        Me.AxFindBar1.FindButtonCaption = "Hledat"
        Me.AxFindBar1.FindButtonVisible = False
        Me.AxFindBar1.FindedText = ""
        Me.AxFindBar1.FindVisible = False
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = " "
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 45)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(592, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 291
        Me.AxFindBar1.TOPValue = Core.AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 8
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2007
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.img_Info)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 78)
        Me.GroupBox1.TabIndex = 289
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'img_Info
        '
        Me.img_Info.Image = CType(resources.GetObject("img_Info.Image"), System.Drawing.Image)
        Me.img_Info.Location = New System.Drawing.Point(14, 28)
        Me.img_Info.Name = "img_Info"
        Me.img_Info.Size = New System.Drawing.Size(32, 24)
        Me.img_Info.TabIndex = 0
        Me.img_Info.TabStop = False
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.GroupByBox.ButtonConnectorColor = System.Drawing.Color.LightGray
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.VerticalAndHorizontal
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.VerticalAndHorizontal
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.PriorityScrolling = True
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 71)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(592, 299)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 287
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.Grd.ViewAddButton = False
        '
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.Grd
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 370)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(592, 18)
        Me.AxGridInfo1.TabIndex = 290
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTimer = False
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.UltraFlat
        UltraToolbar7.DockedColumn = 0
        UltraToolbar7.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar7.DockedRow = 0
        ButtonTool18.InstanceProps.IsFirstInGroup = True
        UltraToolbar7.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool18, ButtonTool19, PopupMenuTool9})
        UltraToolbar7.Text = "tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar7})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndTextOnRight
        Appearance8.Image = My.Resources.Resources._New
        ButtonTool12.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool12.SharedPropsInternal.Caption = "Nová"
        ButtonTool12.SharedPropsInternal.Tag = "<LS:1962#>"
        Appearance9.Image = My.Resources.Resources.Edit
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool13.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool13.SharedPropsInternal.Tag = "<LS:1963#>"
        Appearance10.Image = My.Resources.Resources.Delete
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool14.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool14.SharedPropsInternal.Tag = "<LS:1964#>"
        Appearance11.Image = My.Resources.Resources.RefreshB_16
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool15.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool15.SharedPropsInternal.Tag = "<LS:1965#>"
        Appearance12.Image = My.Resources.Resources.Export1
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool16.SharedPropsInternal.Caption = "Export"
        ButtonTool16.SharedPropsInternal.Tag = "<LS:1966#>"
        PopupMenuTool10.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool10.SharedPropsInternal.Visible = False
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool1, ButtonTool2})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, PopupMenuTool10})
        '
        '_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.Name = "_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left"
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 388)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(592, 0)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.Name = "_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right"
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 388)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.Name = "_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top"
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(592, 0)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 388)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(592, 28)
        Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'imgKontrola
        '
        Me.imgKontrola.Image = CType(resources.GetObject("imgKontrola.Image"), System.Drawing.Image)
        Me.imgKontrola.Location = New System.Drawing.Point(366, 252)
        Me.imgKontrola.Name = "imgKontrola"
        Me.imgKontrola.Size = New System.Drawing.Size(26, 20)
        Me.imgKontrola.TabIndex = 294
        Me.imgKontrola.TabStop = False
        Me.imgKontrola.Visible = False
        '
        'ImgMinus
        '
        Me.ImgMinus.Image = CType(resources.GetObject("ImgMinus.Image"), System.Drawing.Image)
        Me.ImgMinus.Location = New System.Drawing.Point(246, 278)
        Me.ImgMinus.Name = "ImgMinus"
        Me.ImgMinus.Size = New System.Drawing.Size(24, 18)
        Me.ImgMinus.TabIndex = 293
        Me.ImgMinus.TabStop = False
        Me.ImgMinus.Visible = False
        '
        'ImgPlus
        '
        Me.ImgPlus.Image = CType(resources.GetObject("ImgPlus.Image"), System.Drawing.Image)
        Me.ImgPlus.Location = New System.Drawing.Point(212, 276)
        Me.ImgPlus.Name = "ImgPlus"
        Me.ImgPlus.Size = New System.Drawing.Size(28, 20)
        Me.ImgPlus.TabIndex = 292
        Me.ImgPlus.TabStop = False
        Me.ImgPlus.Visible = False
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Skupiny uživatelů"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.Description = "Seznam skupin uživatelů"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Casual_Blue_Male_Configuration
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(592, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 299
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewSearch = True
        Me.IxlezaCaption1.ViewSearchOptions = True
        '
        'sctlSkupinyUzivatelu
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.imgKontrola)
        Me.Controls.Add(Me.ImgMinus)
        Me.Controls.Add(Me.AxGridInfo1)
        Me.Controls.Add(Me.ImgPlus)
        Me.Controls.Add(Me.AxFindBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlSkupinyUzivatelu"
        Me.Size = New System.Drawing.Size(592, 416)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgKontrola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxGridInfo1 As Core.AXGridInfo
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Skupiny_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents ImgPlus As System.Windows.Forms.PictureBox

End Class
End Namespace
