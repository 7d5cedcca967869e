<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Kurzy_Ochranne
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
        Me.components = New System.ComponentModel.Container()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Kurzy_Ochranne))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dorovnat_HalVyrov")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_Dorovnat")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenDoklad")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Navrh")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lbl")
        Me.Grd = New IxleZaGrid()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand1.ColHeadersVisible = False
        UltraGridBand1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(1, 68, 208)
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(656, 354)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 237
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.Grd.ViewAddButton = False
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
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool1, LabelTool1, ButtonTool5})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = My.Resources._New
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool6.SharedPropsInternal.Caption = "Nový"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:654#>"
        Appearance2.Image = My.Resources.Edit
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool7.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:655#>"
        Appearance3.Image = My.Resources.Delete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool8.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool8.SharedPropsInternal.Tag = "<LS:656#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13})
        Appearance4.Image = My.Resources.Refresh_16
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool14.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool14.SharedPropsInternal.Tag = "<LS:657#>"
        Appearance5.Image = My.Resources.Save_Move_Up
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool15.SharedPropsInternal.Caption = "Export"
        ButtonTool15.SharedPropsInternal.Tag = "<LS:658#>"
        ButtonTool16.SharedPropsInternal.Caption = "Dorovnat úhrady dokladu"
        ButtonTool16.SharedPropsInternal.Tag = "<LS:659#>"
        PopupMenuTool3.SharedPropsInternal.Caption = "Dorovnání"
        PopupMenuTool3.SharedPropsInternal.Tag = "<LS:660#>"
        ButtonTool17.SharedPropsInternal.Caption = "Otevřít doklad"
        ButtonTool17.SharedPropsInternal.Tag = "<LS:661#>"
        ButtonTool18.SharedPropsInternal.Caption = "Navrhnout dle ČNB"
        ButtonTool18.SharedPropsInternal.Tag = "<LS:662#>"
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, PopupMenuTool2, ButtonTool14, ButtonTool15, ButtonTool16, PopupMenuTool3, ButtonTool17, ButtonTool18, LabelTool2})
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(656, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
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
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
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
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(656, 28)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 354)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Kurzy_Ochranne
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Kurzy_Ochranne"
        Me.Size = New System.Drawing.Size(656, 382)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Grd As IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
