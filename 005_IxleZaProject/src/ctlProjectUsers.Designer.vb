Imports Infragistics.Win.UltraWinToolbars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectUsers
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MainMenu")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("goUp")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoDown")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("goUp")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoDown")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MainMenu")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlProjectUsers))
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraGrid1 = New Core.IxleZaGrid
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool20.InstanceProps.IsFirstInGroup = True
        ButtonTool22.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool4, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool20, ButtonTool22, ButtonTool23})
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance16.Image = Global.IxleZa.Project.My.Resources.Resources._New
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance16
        ButtonTool15.SharedPropsInternal.Caption = "Přidat"
        Appearance17.Image = Global.IxleZa.Project.My.Resources.Resources.Edit
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool16.SharedPropsInternal.Caption = "Upravit"
        Appearance18.Image = Global.IxleZa.Project.My.Resources.Resources.close_16_a3
        ButtonTool17.SharedPropsInternal.AppearancesSmall.Appearance = Appearance18
        ButtonTool17.SharedPropsInternal.Caption = "Odstranit"
        Appearance19.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_16
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool18.SharedPropsInternal.Caption = "Aktualizovat"
        Appearance20.Image = Global.IxleZa.Project.My.Resources.Resources.Document_Move_Up
        ButtonTool21.SharedPropsInternal.AppearancesSmall.Appearance = Appearance20
        ButtonTool21.SharedPropsInternal.Caption = "Nahoru"
        ButtonTool21.SharedPropsInternal.Visible = False
        Appearance21.Image = Global.IxleZa.Project.My.Resources.Resources.Document_Move_Down
        ButtonTool19.SharedPropsInternal.AppearancesSmall.Appearance = Appearance21
        ButtonTool19.SharedPropsInternal.Caption = "Dolů"
        ButtonTool19.SharedPropsInternal.Visible = False
        PopupMenuTool5.SharedPropsInternal.Caption = "Možnosti"
        PopupMenuTool5.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool21, ButtonTool19, PopupMenuTool5})
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Top"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(866, 50)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 493)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(866, 0)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Left
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Left"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 443)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(866, 50)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Right"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 443)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraGrid1
        '
        Me.UltraGrid1.AddButtonText = "Nová položka"
        Me.UltraGrid1.ApprovingAutoCheck = False
        Me.UltraGrid1.ApprovingFieldDocument = ""
        Me.UltraGrid1.ApprovingFieldIndicator = ""
        Me.UltraGrid1.ApprovingVisibleFields = CType(resources.GetObject("UltraGrid1.ApprovingVisibleFields"), System.Collections.Generic.List(Of String))
        Me.UltraGrid1.CommandTimeout = 600000
        Me.UltraGrid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid1.HoldSelection = True
        Me.UltraGrid1.iAdapter1 = Nothing
        Me.UltraGrid1.iAdapter2 = Nothing
        Me.UltraGrid1.iChildColumn = ""
        Me.UltraGrid1.iDataSet = Nothing
        Me.UltraGrid1.iParentColumn = ""
        Me.UltraGrid1.iQryLevel1 = ""
        Me.UltraGrid1.iQryLevel2 = ""
        Me.UltraGrid1.IsSuspended = False
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 50)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.UltraGrid1.ProgressIndicator = Core.IxleZaGrid.ProgressIndicatorType._Default
        Me.UltraGrid1.RowIndicatorCondition_Black = -1
        Me.UltraGrid1.RowIndicatorCondition_Blue = -1
        Me.UltraGrid1.RowIndicatorCondition_BlueDark = -1
        Me.UltraGrid1.RowIndicatorCondition_BlueLight = -1
        Me.UltraGrid1.RowIndicatorCondition_Gray = -1
        Me.UltraGrid1.RowIndicatorCondition_GrayDark = -1
        Me.UltraGrid1.RowIndicatorCondition_GrayLight = -1
        Me.UltraGrid1.RowIndicatorCondition_Green = -1
        Me.UltraGrid1.RowIndicatorCondition_GreenLight = -1
        Me.UltraGrid1.RowIndicatorCondition_Red = -1
        Me.UltraGrid1.RowIndicatorCondition_RedCrimson = -1
        Me.UltraGrid1.RowIndicatorCondition_RedDark = -1
        Me.UltraGrid1.RowIndicatorCondition_RedLight = -1
        Me.UltraGrid1.RowIndicatorCondition_White = -1
        Me.UltraGrid1.RowIndicatorCondition_Yelow = -1
        Me.UltraGrid1.RowIndicatorCondition_YelowDark = -1
        Me.UltraGrid1.RowIndicatorCondition_YelowLight = -1
        Me.UltraGrid1.RowIndicatorEnabled = False
        Me.UltraGrid1.RowIndicatorFieldData = ""
        Me.UltraGrid1.SetDataReadOnly = True
        Me.UltraGrid1.Size = New System.Drawing.Size(866, 443)
        Me.UltraGrid1.StyleSetName = "gridstyle1"
        Me.UltraGrid1.TabIndex = 24
        Me.UltraGrid1.Text = "UltraGrid1"
        Me.UltraGrid1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGrid1.ViewAddButton = False
        '
        'ctlProjectUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraGrid1)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Top)
        Me.Name = "ctlProjectUsers"
        Me.Size = New System.Drawing.Size(866, 493)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraGrid1 As Core.IxleZaGrid
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
