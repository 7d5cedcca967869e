<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilesView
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FilesView))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolsTop")
        Dim mnFile As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Soubor")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Zobrazit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromScan")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hledání")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoBack")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoForward")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Zobrazit")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seznam")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ikony")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vedlesebe")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podrobnosti")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Seznam")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ikony")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Podrobnosti")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vedlesebe")
        Dim mnFile1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Soubor")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Otevřít")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromScan")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ExportovatToDisc")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hledání")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vložit")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kopírovat")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vyjmout")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Přejmenovat")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odstranit")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnCrypting")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vlastnosti")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Setting")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Odstranit")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Otevřít")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kopírovat")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vložit")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vyjmout")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Složka")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Zástupce")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ADd")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Složka")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Zástupce")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Přejmenovat")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Nahoru")
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("TxtHledat")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Vlastnosti")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoBack")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoForward")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Encrypt")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Decrypt")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnCrypting")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Encrypt")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Decrypt")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromScan")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hledání")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ExportovatToDisc")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Setting")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.LstFiles = New Infragistics.Win.UltraWinListView.UltraListView
        Me.ImgFolders32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imgFolders16 = New System.Windows.Forms.ImageList(Me.components)
        Me._FilesView_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._FilesView_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FilesView_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FilesView_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.LstFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstFiles
        '
        Me.LstFiles.AllowDrop = True
        Me.LstFiles.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.LstFiles, "Soubor")
        Me.LstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstFiles.Location = New System.Drawing.Point(0, 27)
        Me.LstFiles.MainColumn.Key = "CLID"
        Me.LstFiles.Name = "LstFiles"
        Me.LstFiles.Size = New System.Drawing.Size(566, 401)
        Me.LstFiles.TabIndex = 13
        Me.LstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Tiles
        Me.LstFiles.ViewSettingsTiles.ImageList = Me.ImgFolders32
        Me.LstFiles.ViewSettingsTiles.ImageSize = New System.Drawing.Size(32, 32)
        Me.LstFiles.ViewSettingsTiles.ItemSize = New System.Drawing.Size(160, 32)
        Me.LstFiles.ViewSettingsTiles.MaxLines = 1
        Me.LstFiles.ViewSettingsTiles.Spacing = New System.Drawing.Size(3, 0)
        Me.LstFiles.ViewSettingsTiles.SubItemsVisibleByDefault = True
        '
        'ImgFolders32
        '
        Me.ImgFolders32.ImageStream = CType(resources.GetObject("ImgFolders32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgFolders32.TransparentColor = System.Drawing.Color.White
        Me.ImgFolders32.Images.SetKeyName(0, "Folder closed_32.png")
        Me.ImgFolders32.Images.SetKeyName(1, "Folder open_32.png")
        Me.ImgFolders32.Images.SetKeyName(2, "Recyclebin Full_32.png")
        Me.ImgFolders32.Images.SetKeyName(3, "Favorites_32.png")
        Me.ImgFolders32.Images.SetKeyName(4, "Hd_32.png")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Folder closed.png")
        Me.ImageList1.Images.SetKeyName(1, "Folder closed.png")
        Me.ImageList1.Images.SetKeyName(2, "FauxS-50.png")
        '
        'imgFolders16
        '
        Me.imgFolders16.ImageStream = CType(resources.GetObject("imgFolders16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFolders16.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFolders16.Images.SetKeyName(0, "Folder closed_16.png")
        Me.imgFolders16.Images.SetKeyName(1, "Folder open_16.png")
        Me.imgFolders16.Images.SetKeyName(2, "Recyclebin Full_16.png")
        Me.imgFolders16.Images.SetKeyName(3, "Favorites_16.png")
        Me.imgFolders16.Images.SetKeyName(4, "Hd_16.png")
        '
        '_FilesView_Toolbars_Dock_Area_Left
        '
        Me._FilesView_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FilesView_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._FilesView_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FilesView_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FilesView_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._FilesView_Toolbars_Dock_Area_Left.Name = "_FilesView_Toolbars_Dock_Area_Left"
        Me._FilesView_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 401)
        Me._FilesView_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ImageSizeLarge = New System.Drawing.Size(42, 42)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool35.InstanceProps.IsFirstInGroup = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mnFile, PopupMenuTool5, ButtonTool2, ButtonTool40, ButtonTool35, ButtonTool1, ButtonTool12, LabelTool2, ButtonTool37})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        UltraToolbar1.Text = "ToolsTop"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool1.SharedPropsInternal.Caption = "Zobrazit"
        PopupMenuTool1.SharedPropsInternal.Category = "Zobrazit"
        PopupMenuTool1.SharedPropsInternal.Tag = "<LS:176#>"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool43, ButtonTool42, ButtonTool44, ButtonTool3})
        ButtonTool4.SharedPropsInternal.Caption = "Seznam"
        ButtonTool4.SharedPropsInternal.Category = "Zobrazit"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:177#>"
        ButtonTool5.SharedPropsInternal.Caption = "Ikony"
        ButtonTool5.SharedPropsInternal.Category = "Zobrazit"
        ButtonTool5.SharedPropsInternal.Tag = "<LS:178#>"
        ButtonTool20.SharedPropsInternal.Caption = "Podrobnosti"
        ButtonTool20.SharedPropsInternal.Category = "Zobrazit"
        ButtonTool20.SharedPropsInternal.Tag = "<LS:179#>"
        ButtonTool21.SharedPropsInternal.Caption = "Vedle sebe"
        ButtonTool21.SharedPropsInternal.Category = "Zobrazit"
        ButtonTool21.SharedPropsInternal.Tag = "<LS:180#>"
        mnFile1.SharedPropsInternal.Caption = "Soubor"
        mnFile1.SharedPropsInternal.Category = "soubor"
        mnFile1.SharedPropsInternal.Tag = "<LS:181#>"
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        ButtonTool25.InstanceProps.IsFirstInGroup = True
        ButtonTool26.InstanceProps.IsFirstInGroup = True
        ButtonTool29.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool32.InstanceProps.IsFirstInGroup = True
        ButtonTool33.InstanceProps.IsFirstInGroup = True
        ButtonTool38.InstanceProps.IsFirstInGroup = True
        mnFile1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool19, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30, PopupMenuTool2, ButtonTool32, ButtonTool33, ButtonTool38})
        Appearance19.Image = My.Resources.Resources.close_16_a
        ButtonTool31.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool31.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool31.SharedPropsInternal.Category = "soubor"
        ButtonTool31.SharedPropsInternal.Tag = "<LS:182#>"
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.Image = My.Resources.Resources.Edit
        ButtonTool36.SharedPropsInternal.AppearancesSmall.Appearance = Appearance20
        ButtonTool36.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool36.SharedPropsInternal.Category = "soubor"
        ButtonTool36.SharedPropsInternal.Tag = "<LS:183#>"
        ButtonTool45.SharedPropsInternal.Caption = "Kopírovat"
        ButtonTool45.SharedPropsInternal.Category = "soubor"
        ButtonTool45.SharedPropsInternal.Tag = "<LS:184#>"
        ButtonTool46.SharedPropsInternal.Caption = "Vložit"
        ButtonTool46.SharedPropsInternal.Category = "soubor"
        ButtonTool46.SharedPropsInternal.Tag = "<LS:185#>"
        ButtonTool47.SharedPropsInternal.Caption = "Vyjmout"
        ButtonTool47.SharedPropsInternal.Category = "soubor"
        ButtonTool47.SharedPropsInternal.Tag = "<LS:186#>"
        Appearance17.Image = My.Resources.Resources.Folder_closed_16
        ButtonTool48.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool48.SharedPropsInternal.Caption = "Složka"
        ButtonTool48.SharedPropsInternal.Category = "soubor"
        ButtonTool48.SharedPropsInternal.Tag = "<LS:187#>"
        Appearance21.Image = My.Resources.Resources.Zastupce1
        ButtonTool49.SharedPropsInternal.AppearancesSmall.Appearance = Appearance21
        ButtonTool49.SharedPropsInternal.Caption = "Zástupce"
        ButtonTool49.SharedPropsInternal.Category = "soubor"
        ButtonTool49.SharedPropsInternal.Tag = "<LS:188#>"
        PopupMenuTool3.SharedPropsInternal.Caption = "Vytvořit nový objekt"
        PopupMenuTool3.SharedPropsInternal.Category = "soubor"
        PopupMenuTool3.SharedPropsInternal.Tag = "<LS:189#>"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool50, ButtonTool51})
        Appearance10.Image = My.Resources.Resources.Rename_16
        ButtonTool22.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool22.SharedPropsInternal.Caption = "Přejmenovat"
        ButtonTool22.SharedPropsInternal.Category = "soubor"
        ButtonTool22.SharedPropsInternal.Tag = "<LS:190#>"
        ButtonTool41.SharedPropsInternal.Caption = "Nahoru"
        ButtonTool41.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool41.SharedPropsInternal.Tag = "<LS:191#>"
        Appearance11.Image = My.Resources.Resources.Find_16
        TextBoxTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        TextBoxTool2.SharedPropsInternal.Caption = "Hledat : "
        TextBoxTool2.SharedPropsInternal.Tag = "<LS:192#>"
        ButtonTool52.SharedPropsInternal.Caption = "Vlastnosti souboru/složky"
        ButtonTool52.SharedPropsInternal.Category = "soubor"
        ButtonTool52.SharedPropsInternal.Tag = "<LS:193#>"
        Appearance3.Image = My.Resources.Resources.arrow_left
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool14.SharedPropsInternal.Caption = "Předchozí"
        ButtonTool14.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool14.SharedPropsInternal.Tag = "<LS:194#>"
        Appearance4.Image = My.Resources.Resources.arrow_right
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool15.SharedPropsInternal.Caption = "Další"
        ButtonTool15.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool15.SharedPropsInternal.Tag = "<LS:195#>"
        Appearance2.Image = My.Resources.Resources.Sklad_Plus_16
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool10.SharedPropsInternal.Caption = "Importovat soubory"
        ButtonTool10.SharedPropsInternal.Category = "soubor"
        ButtonTool10.SharedPropsInternal.Tag = "<LS:196#>"
        ButtonTool16.SharedPropsInternal.Caption = "Šifrovat soubor"
        ButtonTool16.SharedPropsInternal.Category = "soubor"
        ButtonTool16.SharedPropsInternal.Tag = "<LS:197#>"
        ButtonTool39.SharedPropsInternal.Caption = "Dešifrovat soubor"
        ButtonTool39.SharedPropsInternal.Category = "soubor"
        ButtonTool39.SharedPropsInternal.Tag = "<LS:198#>"
        Appearance5.Image = My.Resources.Resources.Ucto_Lock
        PopupMenuTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        PopupMenuTool4.SharedPropsInternal.Caption = "Šifrování"
        PopupMenuTool4.SharedPropsInternal.Category = "soubor"
        PopupMenuTool4.SharedPropsInternal.Tag = "<LS:199#>"
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool18})
        Appearance13.Image = My.Resources.Resources.Scanner_16
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool9.SharedPropsInternal.Caption = "Získat ze skeneru"
        ButtonTool9.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.DefaultForToolType
        ButtonTool9.SharedPropsInternal.Tag = "<LS:200#>"
        Appearance14.Image = My.Resources.Resources.FindInFolder_32
        ButtonTool34.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        ButtonTool34.SharedPropsInternal.Caption = "Zapnout/vypnout hledání"
        ButtonTool34.SharedPropsInternal.Tag = "<LS:201#>"
        Appearance15.Image = My.Resources.Resources.Save
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance15
        ButtonTool11.SharedPropsInternal.Caption = "Exportovat na disk"
        ButtonTool11.SharedPropsInternal.Category = "soubor"
        ButtonTool11.SharedPropsInternal.Tag = "<LS:202#>"
        Appearance16.Image = My.Resources.Resources.Refresh_16
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance16
        ButtonTool13.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool13.SharedPropsInternal.Category = "soubor"
        ButtonTool13.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool13.SharedPropsInternal.Tag = "<LS:203#>"
        Appearance12.Image = My.Resources.Resources.Admin_tools
        ButtonTool53.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool53.SharedPropsInternal.Caption = "Nastavení"
        ButtonTool53.SharedPropsInternal.Tag = "<LS:204#>"
        LabelTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        LabelTool1.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, ButtonTool4, ButtonTool5, ButtonTool20, ButtonTool21, mnFile1, ButtonTool31, ButtonTool36, ButtonTool45, ButtonTool46, ButtonTool47, ButtonTool48, ButtonTool49, PopupMenuTool3, ButtonTool22, ButtonTool41, TextBoxTool2, ButtonTool52, ButtonTool14, ButtonTool15, ButtonTool10, ButtonTool16, ButtonTool39, PopupMenuTool4, ButtonTool9, ButtonTool34, ButtonTool11, ButtonTool13, ButtonTool53, LabelTool1})
        '
        '_FilesView_Toolbars_Dock_Area_Right
        '
        Me._FilesView_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FilesView_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._FilesView_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FilesView_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FilesView_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(566, 27)
        Me._FilesView_Toolbars_Dock_Area_Right.Name = "_FilesView_Toolbars_Dock_Area_Right"
        Me._FilesView_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 401)
        Me._FilesView_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FilesView_Toolbars_Dock_Area_Top
        '
        Me._FilesView_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FilesView_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._FilesView_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FilesView_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FilesView_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FilesView_Toolbars_Dock_Area_Top.Name = "_FilesView_Toolbars_Dock_Area_Top"
        Me._FilesView_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(566, 27)
        Me._FilesView_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FilesView_Toolbars_Dock_Area_Bottom
        '
        Me._FilesView_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FilesView_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._FilesView_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FilesView_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FilesView_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 428)
        Me._FilesView_Toolbars_Dock_Area_Bottom.Name = "_FilesView_Toolbars_Dock_Area_Bottom"
        Me._FilesView_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(566, 0)
        Me._FilesView_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'FilesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LstFiles)
        Me.Controls.Add(Me._FilesView_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FilesView_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FilesView_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._FilesView_Toolbars_Dock_Area_Bottom)
        Me.Name = "FilesView"
        Me.Size = New System.Drawing.Size(566, 428)
        CType(Me.LstFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstFiles As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _FilesView_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FilesView_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FilesView_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FilesView_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents imgFolders16 As System.Windows.Forms.ImageList
    Friend WithEvents ImgFolders32 As System.Windows.Forms.ImageList
End Class
