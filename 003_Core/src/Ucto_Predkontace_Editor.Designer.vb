Partial Class Ucto_Predkontace_Editor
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

    Friend WithEvents ImgLists As System.Windows.Forms.ImageList
    Friend WithEvents ImgFolders As System.Windows.Forms.ImageList
    Friend WithEvents mn_Export As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mn_Add As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Edit As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Delete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Refresh As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents AxFindBar1 As Core.AXFindBar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ucto_Predkontace_Editor))
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Nastavit")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Nastavit")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_TypUctu")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_DruhUctu")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Inventarizace")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnNastavitOst")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoRozvaha")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoVysledovkovy")
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoZaverkovy")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoPodrozvahovy")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhNakladovy")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhVynosovy")
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhAktivni")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhPasivni")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_TypUctu")
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoRozvaha")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoVysledovkovy")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoZaverkovy")
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JakoPodrozvahovy")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_DruhUctu")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhAktivni")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhPasivni")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhNakladovy")
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DruhVynosovy")
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnNastavitOst")
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeOpravkovy")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeVnitropodnikovy")
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeTechnicky")
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeOpravkovy")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeVnitropodnikovy")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("JeTechnicky")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Inventarizace")
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inventarizovat")
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Neinventarizovat")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Inventarizovat")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Neinventarizovat")
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Me.ImgLists = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.mn_Export = New System.Windows.Forms.MenuItem()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mn_Add = New System.Windows.Forms.MenuItem()
        Me.mn_Edit = New System.Windows.Forms.MenuItem()
        Me.mn_Delete = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mn_Refresh = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.AxFindBar1 = New Core.AXFindBar()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgLists
        '
        Me.ImgLists.ImageStream = CType(resources.GetObject("ImgLists.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLists.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLists.Images.SetKeyName(0, "")
        Me.ImgLists.Images.SetKeyName(1, "")
        Me.ImgLists.Images.SetKeyName(2, "")
        Me.ImgLists.Images.SetKeyName(3, "")
        Me.ImgLists.Images.SetKeyName(4, "")
        Me.ImgLists.Images.SetKeyName(5, "")
        Me.ImgLists.Images.SetKeyName(6, "")
        '
        'ImgFolders
        '
        Me.ImgFolders.ImageStream = CType(resources.GetObject("ImgFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgFolders.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgFolders.Images.SetKeyName(0, "")
        Me.ImgFolders.Images.SetKeyName(1, "")
        Me.ImgFolders.Images.SetKeyName(2, "")
        Me.ImgFolders.Images.SetKeyName(3, "")
        Me.ImgFolders.Images.SetKeyName(4, "")
        Me.ImgFolders.Images.SetKeyName(5, "")
        Me.ImgFolders.Images.SetKeyName(6, "")
        Me.ImgFolders.Images.SetKeyName(7, "")
        Me.ImgFolders.Images.SetKeyName(8, "")
        Me.ImgFolders.Images.SetKeyName(9, "")
        Me.ImgFolders.Images.SetKeyName(10, "")
        Me.ImgFolders.Images.SetKeyName(11, "")
        '
        'mn_Export
        '
        Me.mn_Export.Index = 6
        Me.mn_Export.Text = "Export"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mn_Add, Me.mn_Edit, Me.mn_Delete, Me.MenuItem4, Me.mn_Refresh, Me.MenuItem5, Me.mn_Export})
        '
        'mn_Add
        '
        Me.mn_Add.Index = 0
        Me.mn_Add.Text = "Přidat"
        '
        'mn_Edit
        '
        Me.mn_Edit.Index = 1
        Me.mn_Edit.Text = "Upravit"
        '
        'mn_Delete
        '
        Me.mn_Delete.Index = 2
        Me.mn_Delete.Text = "Odstranit"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'mn_Refresh
        '
        Me.mn_Refresh.Index = 4
        Me.mn_Refresh.Text = "Aktualizovat "
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "-"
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
        '
        'UltraToolbar1
        '
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool18.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool6, ButtonTool11, ButtonTool18, PopupMenuTool1})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool20.SharedProps.Caption = "Otevřít"
        ButtonTool20.SharedProps.Tag = "<LS:711#>"
        ButtonTool21.SharedProps.Caption = "Export"
        ButtonTool21.SharedProps.Tag = "<LS:712#>"
        ButtonTool22.SharedProps.Caption = "Nová"
        ButtonTool22.SharedProps.Tag = "<LS:713#>"
        ButtonTool23.SharedProps.Caption = "Odstranit"
        ButtonTool23.SharedProps.Tag = "<LS:714#>"
        PopupMenuTool10.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool10.SharedProps.Visible = False
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        ButtonTool16.InstanceProps.IsFirstInGroup = True
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool7, ButtonTool14, PopupMenuTool2, ButtonTool5, ButtonTool16})
        ButtonTool1.SharedProps.Caption = "Aktualizovat"
        ButtonTool1.SharedProps.Tag = "<LS:715#>"
        PopupMenuTool3.SharedProps.Caption = "Nastavit"
        PopupMenuTool3.SharedProps.Tag = "<LS:716#>"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool4, PopupMenuTool5, PopupMenuTool9, PopupMenuTool6})
        ButtonTool44.SharedProps.Caption = "Jako rozvahový účet"
        ButtonTool44.SharedProps.Tag = "<LS:717#>"
        ButtonTool48.SharedProps.Caption = "Jako Výsledovkový účet"
        ButtonTool48.SharedProps.Tag = "<LS:718#>"
        ButtonTool45.SharedProps.Caption = "Jako závěrkový účet"
        ButtonTool45.SharedProps.Tag = "<LS:719#>"
        ButtonTool51.SharedProps.Caption = "Jako podrozvahový účet"
        ButtonTool51.SharedProps.Tag = "<LS:720#>"
        ButtonTool46.SharedProps.Caption = "Nákladový účet"
        ButtonTool46.SharedProps.Tag = "<LS:721#>"
        ButtonTool47.SharedProps.Caption = "Výnosový účet"
        ButtonTool47.SharedProps.Tag = "<LS:722#>"
        ButtonTool49.SharedProps.Caption = "Aktivní účet"
        ButtonTool49.SharedProps.Tag = "<LS:723#>"
        ButtonTool50.SharedProps.Caption = "Pasivní účet"
        ButtonTool50.SharedProps.Tag = "<LS:724#>"
        PopupMenuTool11.SharedProps.Caption = "Typ účtu"
        PopupMenuTool11.SharedProps.Tag = "<LS:725#>"
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool52, ButtonTool53, ButtonTool54, ButtonTool55})
        PopupMenuTool12.SharedProps.Caption = "Druh účtu"
        PopupMenuTool12.SharedProps.Tag = "<LS:726#>"
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool56, ButtonTool57, ButtonTool58, ButtonTool59})
        PopupMenuTool13.SharedProps.Caption = "Ostatní"
        PopupMenuTool13.SharedProps.Tag = "<LS:727#>"
        PopupMenuTool13.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool60, ButtonTool61, ButtonTool62})
        ButtonTool63.SharedProps.Caption = "Je oprávkový"
        ButtonTool63.SharedProps.Tag = "<LS:728#>"
        ButtonTool64.SharedProps.Caption = "Je vnitropodnikový"
        ButtonTool64.SharedProps.Tag = "<LS:729#>"
        ButtonTool65.SharedProps.Caption = "Je technický"
        ButtonTool65.SharedProps.Tag = "<LS:730#>"
        PopupMenuTool7.SharedProps.Caption = "Inventarizace"
        PopupMenuTool7.SharedProps.Tag = "<LS:731#>"
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool66, ButtonTool67})
        ButtonTool8.SharedProps.Caption = "Inventarizovat"
        ButtonTool8.SharedProps.Tag = "<LS:732#>"
        ButtonTool13.SharedProps.Caption = "Neinventarizovat"
        ButtonTool13.SharedProps.Tag = "<LS:733#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, PopupMenuTool10, ButtonTool1, PopupMenuTool3, ButtonTool44, ButtonTool48, ButtonTool45, ButtonTool51, ButtonTool46, ButtonTool47, ButtonTool49, ButtonTool50, PopupMenuTool11, PopupMenuTool12, PopupMenuTool13, ButtonTool63, ButtonTool64, ButtonTool65, PopupMenuTool7, ButtonTool8, ButtonTool13})
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand1.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 26)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(832, 334)
        Me.Grd.TabIndex = 213
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(832, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 360)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(832, 28)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Left
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Left"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 360)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(832, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 360)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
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
        Me.AxFindBar1.FindButtonVisible = True
        Me.AxFindBar1.FindedText = ""
        Me.AxFindBar1.FindVisible = True
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = ""
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 0)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(832, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 224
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
        Me.AxFindBar1.UCTRok = 2006
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        'Ucto_Predkontace_Editor
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.AxFindBar1)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top)
        Me.Name = "Ucto_Predkontace_Editor"
        Me.Size = New System.Drawing.Size(832, 388)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
