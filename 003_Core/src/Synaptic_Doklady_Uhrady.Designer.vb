<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Doklady_Uhrady
    Inherits System.Windows.Forms.UserControl

    'UserControl přepisuje metodu Dispose a čistí seznam komponent.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Vyžadováno Návrhářem Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pc_img_Ok As System.Windows.Forms.PictureBox
    Friend WithEvents pc_img_Err As System.Windows.Forms.PictureBox
    Friend WithEvents Grd_Ukoly As Core.IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ImgSystem As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUser As System.Windows.Forms.PictureBox

    'Poznámka: Následující procedura je vyžadována Návrhářem Windows Forms
    'Může být modifikována pomocí Návrháře Windows Forms.  
    'Neupravovat v editoru zdrojového kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim LabelTool6 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dorovnat_HalVyrov")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dorovnat_HalVyrov")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_Dorovnat")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Doklad")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ZpusobUhrady")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Castka_Uhrada")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mena_Uhrada")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Castka")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mena")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Castka_Cizi")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mena_Cizi")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Uzivatel")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UCT_MD")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UCT_DL")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kurz")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Datum")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Doklady_Uhrady))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd_Ukoly = New Core.IxleZaGrid()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ImgUser = New System.Windows.Forms.PictureBox()
        Me.ImgSystem = New System.Windows.Forms.PictureBox()
        Me.pc_img_Ok = New System.Windows.Forms.PictureBox()
        Me.pc_img_Err = New System.Windows.Forms.PictureBox()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 341)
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
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool20.InstanceProps.IsFirstInGroup = True
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        ButtonTool23.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool5, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, LabelTool6, ButtonTool24})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance26.Image = My.Resources.Resources._New
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance26
        ButtonTool1.SharedPropsInternal.Caption = "Nová"
        ButtonTool1.SharedPropsInternal.Tag = "<LS:105#>"
        Appearance27.Image = My.Resources.Resources.Edit
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance27
        ButtonTool2.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool2.SharedPropsInternal.Tag = "<LS:106#>"
        Appearance28.Image = My.Resources.Resources.Delete
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance28
        ButtonTool3.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool3.SharedPropsInternal.Tag = "<LS:107#>"
        PopupMenuTool1.SharedPropsInternal.Caption = "Možnosti"
        PopupMenuTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool26.InstanceProps.IsFirstInGroup = True
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool16.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool25, ButtonTool26, ButtonTool11, ButtonTool7, ButtonTool16, ButtonTool12, ButtonTool4})
        Appearance22.Image = My.Resources.Resources.Refresh_16
        ButtonTool36.SharedPropsInternal.AppearancesSmall.Appearance = Appearance22
        ButtonTool36.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool36.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool36.SharedPropsInternal.Tag = "<LS:108#>"
        Appearance7.Image = My.Resources.Resources.Save_Move_Up
        ButtonTool17.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool17.SharedPropsInternal.Caption = "Export"
        ButtonTool17.SharedPropsInternal.Tag = "<LS:109#>"
        Appearance18.Image = My.Resources.Resources.Certificate_Progress_Green
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance18
        ButtonTool13.SharedPropsInternal.Caption = "Dorovnat úhrady dokladu"
        ButtonTool13.SharedPropsInternal.Tag = "<LS:110#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "Dorovnání"
        PopupMenuTool2.SharedPropsInternal.Tag = "<LS:111#>"
        Appearance14.Image = My.Resources.Resources.Zastupce1
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        ButtonTool18.SharedPropsInternal.Caption = "Otevřít doklad"
        ButtonTool18.SharedPropsInternal.Tag = "<LS:112#>"
        LabelTool1.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, PopupMenuTool1, ButtonTool36, ButtonTool17, ButtonTool13, PopupMenuTool2, ButtonTool18, LabelTool1})
        '
        'Grd_Ukoly
        '
        Me.Grd_Ukoly.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd_Ukoly, "mn_PopUp")
        Me.Grd_Ukoly.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand2.ColHeaderLines = 2
        UltraGridColumn25.Header.VisiblePosition = 0
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 29
        UltraGridColumn28.Header.Caption = "Vazba na doklad"
        UltraGridColumn28.Header.VisiblePosition = 1
        UltraGridColumn28.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn28.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn28.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(113, 22)
        UltraGridColumn28.RowLayoutColumnInfo.SpanX = 14
        UltraGridColumn28.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn28.Width = 50
        UltraGridColumn29.Header.Caption = "Způsob úhrady"
        UltraGridColumn29.Header.VisiblePosition = 2
        UltraGridColumn29.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn29.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn29.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(129, 0)
        UltraGridColumn29.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn29.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn29.Width = 52
        UltraGridColumn30.Format = "# ### ##0.00"
        UltraGridColumn30.Header.Caption = "Částka"
        UltraGridColumn30.Header.VisiblePosition = 3
        UltraGridColumn30.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn30.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn30.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(77, 0)
        UltraGridColumn30.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn30.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn30.Width = 54
        UltraGridColumn36.Header.Caption = "Měna"
        UltraGridColumn36.Header.VisiblePosition = 4
        UltraGridColumn36.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn36.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn36.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(27, 0)
        UltraGridColumn36.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn36.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn36.Width = 51
        UltraGridColumn37.Format = "# ### ##0.00"
        UltraGridColumn37.Header.Caption = "Částka v měně dokladu"
        UltraGridColumn37.Header.VisiblePosition = 5
        UltraGridColumn37.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn37.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn37.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(60, 0)
        UltraGridColumn37.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn37.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn37.Width = 40
        UltraGridColumn38.Header.Caption = "Základní měna dokladu"
        UltraGridColumn38.Header.VisiblePosition = 6
        UltraGridColumn38.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn38.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn38.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(28, 0)
        UltraGridColumn38.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn38.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn38.Width = 50
        UltraGridColumn39.Format = "# ### ##0.00"
        UltraGridColumn39.Header.Caption = "Částka v zicí měně dokladu"
        UltraGridColumn39.Header.VisiblePosition = 7
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn39.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn39.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn39.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn39.Width = 45
        UltraGridColumn40.Header.Caption = "Cizí měna dokladu"
        UltraGridColumn40.Header.VisiblePosition = 8
        UltraGridColumn40.Hidden = True
        UltraGridColumn40.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn40.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn40.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(28, 0)
        UltraGridColumn40.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn40.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn40.Width = 50
        UltraGridColumn31.Header.Caption = "Úhradu provedl"
        UltraGridColumn31.Header.VisiblePosition = 9
        UltraGridColumn31.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn31.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn31.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn31.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn31.Width = 50
        UltraGridColumn32.Header.Caption = "Účet MD"
        UltraGridColumn32.Header.VisiblePosition = 10
        UltraGridColumn32.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn32.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn32.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(60, 0)
        UltraGridColumn32.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn32.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn32.Width = 50
        UltraGridColumn33.Header.Caption = "Účet DL"
        UltraGridColumn33.Header.VisiblePosition = 11
        UltraGridColumn33.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn33.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn33.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(54, 0)
        UltraGridColumn33.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn33.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn33.Width = 50
        UltraGridColumn26.Format = "#0.0000"
        UltraGridColumn26.Header.VisiblePosition = 12
        UltraGridColumn26.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn26.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn26.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(47, 0)
        UltraGridColumn26.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn26.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn26.Width = 40
        UltraGridColumn27.Header.Caption = "Datum úhrady"
        UltraGridColumn27.Header.VisiblePosition = 13
        UltraGridColumn27.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn27.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn27.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(77, 22)
        UltraGridColumn27.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn27.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn27.Width = 53
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn25, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn26, UltraGridColumn27})
        UltraGridBand2.IndentationGroupByRow = 25
        UltraGridBand2.Override.DefaultRowHeight = 42
        UltraGridBand2.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.Grd_Ukoly.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Grd_Ukoly.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd_Ukoly.DisplayLayout.MaxColScrollRegions = 1
        Me.Grd_Ukoly.DisplayLayout.MaxRowScrollRegions = 1
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColor2 = System.Drawing.Color.Transparent
        Appearance5.TextVAlignAsString = "Middle"
        Me.Grd_Ukoly.DisplayLayout.Override.CellAppearance = Appearance5
        Me.Grd_Ukoly.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd_Ukoly.DisplayLayout.Override.DefaultRowHeight = 42
        Me.Grd_Ukoly.DisplayLayout.Override.GroupBySummaryDisplayStyle = Infragistics.Win.UltraWinGrid.GroupBySummaryDisplayStyle.SummaryCells
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.TextHAlignAsString = "Right"
        Me.Grd_Ukoly.DisplayLayout.Override.GroupBySummaryValueAppearance = Appearance19
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.BackColor2 = System.Drawing.Color.Transparent
        Me.Grd_Ukoly.DisplayLayout.Override.SelectedCellAppearance = Appearance1
        Me.Grd_Ukoly.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.Grd_Ukoly.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grd_Ukoly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Ukoly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Grd_Ukoly.Location = New System.Drawing.Point(0, 27)
        Me.Grd_Ukoly.Name = "Grd_Ukoly"
        Me.Grd_Ukoly.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd_Ukoly.Size = New System.Drawing.Size(664, 341)
        Me.Grd_Ukoly.StyleSetName = "gridstyle1"
        Me.Grd_Ukoly.TabIndex = 193
        Me.Grd_Ukoly.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.Grd_Ukoly.ViewAddButton = False
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(664, 27)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 341)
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
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(664, 27)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 368)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(664, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ImgUser
        '
        Me.ImgUser.Image = CType(resources.GetObject("ImgUser.Image"), System.Drawing.Image)
        Me.ImgUser.Location = New System.Drawing.Point(366, 174)
        Me.ImgUser.Name = "ImgUser"
        Me.ImgUser.Size = New System.Drawing.Size(20, 26)
        Me.ImgUser.TabIndex = 280
        Me.ImgUser.TabStop = False
        Me.ImgUser.Visible = False
        '
        'ImgSystem
        '
        Me.ImgSystem.Image = CType(resources.GetObject("ImgSystem.Image"), System.Drawing.Image)
        Me.ImgSystem.Location = New System.Drawing.Point(322, 171)
        Me.ImgSystem.Name = "ImgSystem"
        Me.ImgSystem.Size = New System.Drawing.Size(20, 26)
        Me.ImgSystem.TabIndex = 279
        Me.ImgSystem.TabStop = False
        Me.ImgSystem.Visible = False
        '
        'pc_img_Ok
        '
        Me.pc_img_Ok.Image = CType(resources.GetObject("pc_img_Ok.Image"), System.Drawing.Image)
        Me.pc_img_Ok.Location = New System.Drawing.Point(296, 355)
        Me.pc_img_Ok.Name = "pc_img_Ok"
        Me.pc_img_Ok.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Ok.TabIndex = 196
        Me.pc_img_Ok.TabStop = False
        Me.pc_img_Ok.Visible = False
        '
        'pc_img_Err
        '
        Me.pc_img_Err.Image = CType(resources.GetObject("pc_img_Err.Image"), System.Drawing.Image)
        Me.pc_img_Err.Location = New System.Drawing.Point(264, 355)
        Me.pc_img_Err.Name = "pc_img_Err"
        Me.pc_img_Err.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Err.TabIndex = 195
        Me.pc_img_Err.TabStop = False
        Me.pc_img_Err.Visible = False
        '
        'Synaptic_Doklady_Uhrady
        '
        Me.Controls.Add(Me.Grd_Ukoly)
        Me.Controls.Add(Me.ImgUser)
        Me.Controls.Add(Me.ImgSystem)
        Me.Controls.Add(Me.pc_img_Ok)
        Me.Controls.Add(Me.pc_img_Err)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Doklady_Uhrady"
        Me.Size = New System.Drawing.Size(664, 368)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
