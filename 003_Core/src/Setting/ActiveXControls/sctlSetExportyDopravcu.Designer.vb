Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetExportyDopravcu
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

    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Nastaveni_Exportu_Dopravcu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Band0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlSetExportyDopravcu))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel = New System.Windows.Forms.Panel()
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Band0.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Band0.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        Band0.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(Band0)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dotted
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(669, 379)
        Me.Grd.TabIndex = 213
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Nastaveni_Exportu_Dopravcu_Fill_Panel
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool4, ButtonTool5, ButtonTool8})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndTextOnRightOnAllTools
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.Image = Global.Core.My.Resources.Resources.Edit
        ButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool1.SharedProps.Caption = "Otevřít"
        ButtonTool1.SharedProps.Tag = "<LS:1476#>"
        Appearance2.Image = Global.Core.My.Resources.Resources.Export
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Caption = "Export"
        ButtonTool6.SharedProps.Tag = "<LS:1477#>"
        Appearance3.Image = Global.Core.My.Resources.Resources._New
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool2.SharedProps.Caption = "Přidat"
        ButtonTool2.SharedProps.Tag = "<LS:1478#>"
        Appearance4.Image = Global.Core.My.Resources.Resources.Delete
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool3.SharedProps.Caption = "Odstranit"
        ButtonTool3.SharedProps.Tag = "<LS:1479#>"
        PopupMenuTool1.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool1.SharedProps.Visible = False
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool6, ButtonTool2, ButtonTool3, PopupMenuTool1})
        '
        'Nastaveni_Exportu_Dopravcu_Fill_Panel
        '
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Controls.Add(Me.Grd)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Controls.Add(Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Controls.Add(Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Controls.Add(Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Controls.Add(Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Name = "Nastaveni_Exportu_Dopravcu_Fill_Panel"
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.Size = New System.Drawing.Size(669, 407)
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.TabIndex = 0
        '
        '_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left
        '
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.Name = "_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left"
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 379)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right
        '
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(669, 0)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.Name = "_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right"
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 379)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top
        '
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.Name = "_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top"
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(669, 0)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 379)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.Name = "_Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom"
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(669, 28)
        Me._Nastaveni_Exportu_Dopravcu_Fill_Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlSetExportyDopravcu
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Nastaveni_Exportu_Dopravcu_Fill_Panel)
        Me.Name = "sctlSetExportyDopravcu"
        Me.Size = New System.Drawing.Size(669, 407)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Nastaveni_Exportu_Dopravcu_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
