Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlCiselneRady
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlCiselneRady))
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pmnTools")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToNextYear")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CopyToNextYear")
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.AxGridInfo1 = New Core.AXGridInfo()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.AxFindBar1 = New Core.AXFindBar()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "pmnTools")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(221, 221, 221)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Me.Grd.DisplayLayout.AddNewBox.Appearance = Appearance13
        Me.Grd.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance14.ForeColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Appearance14.ImageBackground = CType(resources.GetObject("Appearance14.ImageBackground"), System.Drawing.Image)
        Appearance14.ImageBackgroundAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance14.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.Grd.DisplayLayout.AddNewBox.ButtonAppearance = Appearance14
        Me.Grd.DisplayLayout.AddNewBox.ButtonConnectorColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Me.Grd.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance15.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Appearance = Appearance15
        UltraGridBand1.ColHeadersVisible = False
        UltraGridBand1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance16.BackColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Appearance16.FontData.Name = "Trebuchet MS"
        Appearance16.FontData.SizeInPoints = 9.0!
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Right"
        Me.Grd.DisplayLayout.CaptionAppearance = Appearance16
        Me.Grd.DisplayLayout.FixedHeaderOffImage = CType(resources.GetObject("Grd.DisplayLayout.FixedHeaderOffImage"), System.Drawing.Image)
        Me.Grd.DisplayLayout.FixedHeaderOnImage = CType(resources.GetObject("Grd.DisplayLayout.FixedHeaderOnImage"), System.Drawing.Image)
        Me.Grd.DisplayLayout.FixedRowOffImage = CType(resources.GetObject("Grd.DisplayLayout.FixedRowOffImage"), System.Drawing.Image)
        Me.Grd.DisplayLayout.FixedRowOnImage = CType(resources.GetObject("Grd.DisplayLayout.FixedRowOnImage"), System.Drawing.Image)
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.FontData.Name = "Trebuchet MS"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(60, 127, 177)
        Appearance19.ImageBackground = CType(resources.GetObject("Appearance19.ImageBackground"), System.Drawing.Image)
        Appearance19.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(0, 2, 0, 3)
        Appearance19.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.Grd.DisplayLayout.GroupByBox.Appearance = Appearance19
        Me.Grd.DisplayLayout.GroupByBox.ButtonBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.Transparent
        Appearance21.FontData.Name = "Verdana"
        Me.Grd.DisplayLayout.Override.CellAppearance = Appearance21
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Appearance22.ImageBackground = CType(resources.GetObject("Appearance22.ImageBackground"), System.Drawing.Image)
        Appearance22.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Appearance22.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.Grd.DisplayLayout.Override.CellButtonAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.Color.FromArgb(240, 248, 251)
        Me.Grd.DisplayLayout.Override.FilterCellAppearance = Appearance23
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Appearance24.ImageBackground = CType(resources.GetObject("Appearance24.ImageBackground"), System.Drawing.Image)
        Appearance24.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(6, 3, 6, 3)
        Me.Grd.DisplayLayout.Override.FilterClearButtonAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.Color.FromArgb(251, 251, 251)
        Appearance25.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Me.Grd.DisplayLayout.Override.FilterRowPromptAppearance = Appearance25
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.Name = "Trebuchet MS"
        Appearance26.FontData.SizeInPoints = 10.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(85, 85, 85)
        Appearance26.ImageBackground = CType(resources.GetObject("Appearance26.ImageBackground"), System.Drawing.Image)
        Appearance26.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Tiled
        Appearance26.TextHAlignAsString = "Left"
        Appearance26.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommandButton
        Appearance27.BorderColor = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance28
        Appearance29.BorderColor = System.Drawing.Color.Transparent
        Appearance29.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedCellAppearance = Appearance29
        Appearance30.BorderColor = System.Drawing.Color.Transparent
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(21, 27, 85)
        Appearance30.ImageBackground = CType(resources.GetObject("Appearance30.ImageBackground"), System.Drawing.Image)
        Appearance30.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(1, 1, 1, 4)
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance30
        Appearance31.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 4, 2, 4)
        Appearance31.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.Appearance = Appearance31
        Appearance33.ImageBackground = CType(resources.GetObject("Appearance33.ImageBackground"), System.Drawing.Image)
        Appearance33.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(3, 2, 3, 2)
        ScrollBarLook1.AppearanceHorizontal = Appearance33
        Appearance36.ImageBackground = CType(resources.GetObject("Appearance36.ImageBackground"), System.Drawing.Image)
        Appearance36.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 3, 2, 3)
        Appearance36.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.AppearanceVertical = Appearance36
        Appearance50.ImageBackground = CType(resources.GetObject("Appearance50.ImageBackground"), System.Drawing.Image)
        Appearance50.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(0, 2, 0, 1)
        ScrollBarLook1.TrackAppearanceHorizontal = Appearance50
        Appearance38.ImageBackground = CType(resources.GetObject("Appearance38.ImageBackground"), System.Drawing.Image)
        Appearance38.ImageBackgroundStretchMargins = New Infragistics.Win.ImageBackgroundStretchMargins(2, 0, 1, 0)
        Appearance38.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        ScrollBarLook1.TrackAppearanceVertical = Appearance38
        Me.Grd.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 26)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(578, 300)
        Me.Grd.TabIndex = 237
        Me.Grd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.Grd
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 326)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(578, 18)
        Me.AxGridInfo1.TabIndex = 240
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'UltraGroupBox2
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraGroupBox2.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance2
        Me.UltraGroupBox2.ContentPadding.Top = 3
        Me.UltraGroupBox2.Controls.Add(Me.Panel3)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(584, 376)
        Me.UltraGroupBox2.TabIndex = 406
        Me.UltraGroupBox2.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Grd)
        Me.Panel3.Controls.Add(Me.AxGridInfo1)
        Me.Panel3.Controls.Add(Me.AxFindBar1)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(578, 370)
        Me.Panel3.TabIndex = 0
        '
        'AxFindBar1
        '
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
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = ""
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 0)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(578, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 238
        Me.AxFindBar1.TOPValue = Core.AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 9
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2009
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 344)
        Me._Panel3_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Appearance3.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.Appearance = Appearance3
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance4
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel3
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance5
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2010
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.Appearance = Appearance6
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingBottom = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingLeft = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingRight = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingTop = 0
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance7
        Appearance8.Image = My.Resources.Delete1
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool4.SharedProps.Caption = "Odstranit"
        ButtonTool4.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool4.SharedProps.Tag = "<LS:1093#>"
        PopupMenuTool1.SharedProps.Caption = "pmnTools"
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10})
        Appearance9.Image = My.Resources._New
        ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool11.SharedProps.Caption = "Nový"
        ButtonTool11.SharedProps.Tag = "<LS:1094#>"
        Appearance10.Image = My.Resources.Edit
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool12.SharedProps.Caption = "Otevřít"
        ButtonTool12.SharedProps.Tag = "<LS:1095#>"
        ButtonTool13.SharedProps.Caption = "Aktualizovat"
        ButtonTool13.SharedProps.Tag = "<LS:1096#>"
        ButtonTool14.SharedProps.Caption = "Export"
        ButtonTool14.SharedProps.Tag = "<LS:1097#>"
        ButtonTool15.SharedProps.Caption = "Zkopírovat do dalšího roku"
        ButtonTool15.SharedProps.Tag = "<LS:1098#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, PopupMenuTool1, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(578, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 344)
        Me._Panel3_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(578, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 344)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(578, 26)
        Me._Panel3_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlCiselneRady
        '
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Name = "sctlCiselneRady"
        Me.Size = New System.Drawing.Size(584, 376)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents AxGridInfo1 As Core.AXGridInfo
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AxFindBar1 As Core.AXFindBar

End Class
End Namespace
