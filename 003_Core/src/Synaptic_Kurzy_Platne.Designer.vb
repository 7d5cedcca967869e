<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Kurzy_Platne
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

    Public WithEvents Grd As IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim _New As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim _Edit19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim _Delete30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim _Export As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim _mn_PopUp As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim _NavrhnoutVypocet As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NavrhnoutObchodni")
        Dim Navrh2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Navrh")
        Dim UseLastFinishedPeriod As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("UseLastFinishedPeriod", "")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Dim _Add As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim _mn_Refresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _New5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _Edit20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _mn_PopUp1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim NavrhnoutVypocet2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Navrh")
        Dim _NavrhnoutVypocet1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NavrhnoutObchodni")
        Dim _Edit16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim _New2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim _Delete27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim _Export13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim _mn_Refresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim _mn_Refresh2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _Export14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim _Dorovnat_HalVyrov As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dorovnat_HalVyrov")
        Dim _mn_Dorovnat As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_Dorovnat")
        Dim OpenDoklad As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Navrh")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NavrhnoutObchodni")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Dim UseLastFinishedPeriod1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("UseLastFinishedPeriod", "")
        Dim UltraGridBand19 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Kurzy_Platne))
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New IxleZaGrid
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(656, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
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
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        _New.InstanceProps.IsFirstInGroup = True
        _Edit19.InstanceProps.IsFirstInGroup = True
        _Export.InstanceProps.IsFirstInGroup = True
        _NavrhnoutVypocet.InstanceProps.IsFirstInGroup = True
        UseLastFinishedPeriod.InstanceProps.IsFirstInGroup = True
        UseLastFinishedPeriod.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_New, _Edit19, _Delete30, _Export, _mn_PopUp, _NavrhnoutVypocet, Navrh2, UseLastFinishedPeriod, LabelTool2, _Add})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance2.Image = My.Resources.Resources._New
        _mn_Refresh1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        _mn_Refresh1.SharedPropsInternal.Caption = "Nový"
        _mn_Refresh1.SharedPropsInternal.Tag = "<LS:673#>"
        Appearance3.Image = My.Resources.Resources.Edit
        _New5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        _New5.SharedPropsInternal.Caption = "Otevřít"
        _New5.SharedPropsInternal.Tag = "<LS:674#>"
        Appearance4.Image = My.Resources.Resources.Delete
        _Edit20.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        _Edit20.SharedPropsInternal.Caption = "Odstranit"
        _Edit20.SharedPropsInternal.Tag = "<LS:675#>"
        _mn_PopUp1.SharedPropsInternal.Caption = "mn_PopUp"
        _mn_PopUp1.SharedPropsInternal.Visible = False
        _Edit16.InstanceProps.IsFirstInGroup = True
        _New2.InstanceProps.IsFirstInGroup = True
        _Export13.InstanceProps.IsFirstInGroup = True
        _mn_Refresh.InstanceProps.IsFirstInGroup = True
        _mn_PopUp1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {NavrhnoutVypocet2, _NavrhnoutVypocet1, _Edit16, _New2, _Delete27, _Export13, _mn_Refresh})
        Appearance5.Image = My.Resources.Resources.Refresh_16
        _mn_Refresh2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        _mn_Refresh2.SharedPropsInternal.Caption = "Aktualizovat"
        _mn_Refresh2.SharedPropsInternal.Tag = "<LS:676#>"
        Appearance6.Image = My.Resources.Resources.Save_Move_Up
        _Export14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        _Export14.SharedPropsInternal.Caption = "Export"
        _Export14.SharedPropsInternal.Tag = "<LS:677#>"
        _Dorovnat_HalVyrov.SharedPropsInternal.Caption = "Dorovnat úhrady dokladu"
        _Dorovnat_HalVyrov.SharedPropsInternal.Tag = "<LS:678#>"
        _mn_Dorovnat.SharedPropsInternal.Caption = "Dorovnání"
        _mn_Dorovnat.SharedPropsInternal.Tag = "<LS:679#>"
        Appearance28.Image = My.Resources.Resources.Zastupce
        OpenDoklad.SharedPropsInternal.AppearancesSmall.Appearance = Appearance28
        OpenDoklad.SharedPropsInternal.Caption = "Otevřít doklad"
        OpenDoklad.SharedPropsInternal.Tag = "<LS:680#>"
        Appearance29.Image = My.Resources.Resources.ShowGridlinesHS
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance29
        ButtonTool4.SharedPropsInternal.Caption = "Navrhnout dle ČNB"
        ButtonTool4.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool4.SharedPropsInternal.Tag = "<LS:681#>"
        Appearance34.Image = My.Resources.Resources.Reports_Column_Chart_Add
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance34
        ButtonTool10.SharedPropsInternal.Caption = "Navrhnout obchodní kurzy"
        ButtonTool10.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool10.SharedPropsInternal.Tag = "<LS:682#>"
        LabelTool3.SharedPropsInternal.Spring = True
        UseLastFinishedPeriod1.SharedPropsInternal.Caption = "Poslední ukončené období"
        UseLastFinishedPeriod1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        UseLastFinishedPeriod1.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_mn_Refresh1, _New5, _Edit20, _mn_PopUp1, _mn_Refresh2, _Export14, _Dorovnat_HalVyrov, _mn_Dorovnat, OpenDoklad, ButtonTool4, ButtonTool10, LabelTool3, UseLastFinishedPeriod1})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand19.ColHeadersVisible = False
        UltraGridBand19.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        UltraGridBand19.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand19)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSelectorWidth = 12
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(656, 354)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 237
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.Grd.ViewAddButton = False
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 382)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(656, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 354)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(656, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 354)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Kurzy_Platne
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Kurzy_Platne"
        Me.Size = New System.Drawing.Size(656, 382)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
