Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetDopravy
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlSetDopravy))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImportDPD")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ImportDPD")
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Nastaveni_Dopravy_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel = New System.Windows.Forms.Panel()
        Me.AxCaption1 = New AXCaption()
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Nastaveni_Dopravy_Fill_Panel.SuspendLayout()
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(1, 68, 208)
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 60)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(616, 269)
        Me.Grd.TabIndex = 213
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Nastaveni_Dopravy_Fill_Panel
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.RoundedSizable
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, PopupMenuTool1, ButtonTool4, PopupMenuTool2})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool5.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool5.SharedPropsInternal.Tag = "<LS:1466#>"
        ButtonTool6.SharedPropsInternal.Caption = "Export"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:1467#>"
        ButtonTool7.SharedPropsInternal.Caption = "Nová"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:1468#>"
        ButtonTool8.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool8.SharedPropsInternal.Tag = "<LS:1469#>"
        PopupMenuTool3.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool3.SharedPropsInternal.Visible = False
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, PopupMenuTool4, ButtonTool12})
        ButtonTool13.SharedPropsInternal.Caption = "Import směrovacích tras DPD "
        ButtonTool13.SharedPropsInternal.Tag = "<LS:1470#>"
        PopupMenuTool5.SharedPropsInternal.Caption = "Import"
        PopupMenuTool5.SharedPropsInternal.Tag = "<LS:1471#>"
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool14})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, PopupMenuTool3, ButtonTool13, PopupMenuTool5})
        '
        'Nastaveni_Dopravy_Fill_Panel
        '
        Me.Nastaveni_Dopravy_Fill_Panel.Controls.Add(Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel)
        Me.Nastaveni_Dopravy_Fill_Panel.Controls.Add(Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left)
        Me.Nastaveni_Dopravy_Fill_Panel.Controls.Add(Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right)
        Me.Nastaveni_Dopravy_Fill_Panel.Controls.Add(Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top)
        Me.Nastaveni_Dopravy_Fill_Panel.Controls.Add(Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom)
        Me.Nastaveni_Dopravy_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_Dopravy_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Dopravy_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Dopravy_Fill_Panel.Name = "Nastaveni_Dopravy_Fill_Panel"
        Me.Nastaveni_Dopravy_Fill_Panel.Size = New System.Drawing.Size(616, 357)
        Me.Nastaveni_Dopravy_Fill_Panel.TabIndex = 0
        '
        'Nastaveni_Dopravy_Fill_Panel_Fill_Panel
        '
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Controls.Add(Me.Grd)
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Controls.Add(Me.AxCaption1)
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Name = "Nastaveni_Dopravy_Fill_Panel_Fill_Panel"
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.Size = New System.Drawing.Size(616, 329)
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.TabIndex = 0
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Dopravy & dopravní služby"
        Me.AxCaption1.Description = "Zde můžete měnit přidávat nebo odstranit dopravy a dopravní služby."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Admin_tools_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(616, 60)
        Me.AxCaption1.TabIndex = 310
        '
        '_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left
        '
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.Name = "_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left"
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 329)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right
        '
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(616, 0)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.Name = "_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right"
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 329)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top
        '
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.Name = "_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top"
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(616, 0)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 329)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.Name = "_Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom"
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(616, 28)
        Me._Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlSetDopravy
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Nastaveni_Dopravy_Fill_Panel)
        Me.Name = "sctlSetDopravy"
        Me.Size = New System.Drawing.Size(616, 357)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Nastaveni_Dopravy_Fill_Panel.ResumeLayout(False)
        Me.Nastaveni_Dopravy_Fill_Panel_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Nastaveni_Dopravy_Fill_Panel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Fill_Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents Nastaveni_Dopravy_Fill_Panel As System.Windows.Forms.Panel

End Class
End Namespace
