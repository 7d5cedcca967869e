<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTemplateItems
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
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("goUp")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoDown")
        Dim ButtonTool1_1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2_3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3_5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4_7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5_9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("goUp")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6_11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GoDown")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraGrid1 = New Core.IxleZaGrid()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(844, 25)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Right"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 464)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Left
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Left"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 464)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 489)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(844, 0)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplateItems_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Name = "_ctlTemplateItems_Toolbars_Dock_Area_Top"
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(844, 25)
        Me._ctlTemplateItems_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraGrid1
        '
        Me.UltraGrid1.AddButtonText = "Nová položka"
        Me.UltraGrid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 25)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(844, 464)
        Me.UltraGrid1.StyleSetName = "gridstyle1"
        Me.UltraGrid1.TabIndex = 9
        Me.UltraGrid1.Text = "UltraGrid1"
        Me.UltraGrid1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGrid1.ViewAddButton = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6})
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance1.Image = My.Resources.Resources._New
        ButtonTool1_1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool1_1.SharedPropsInternal.Caption = "Přidat"
        Appearance2.Image = My.Resources.Resources.Edit
        ButtonTool2_3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool2_3.SharedPropsInternal.Caption = "Upravit"
        Appearance3.Image = My.Resources.Resources.Delete
        ButtonTool3_5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool3_5.SharedPropsInternal.Caption = "Odstranit"
        Appearance4.Image = My.Resources.Resources.Refresh_16
        ButtonTool4_7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool4_7.SharedPropsInternal.Caption = "Aktualizovat"
        Appearance5.Image = My.Resources.Resources.Document_Move_Up
        ButtonTool5_9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool5_9.SharedPropsInternal.Caption = "Nahoru"
        Appearance6.Image = My.Resources.Resources.Document_Move_Down
        ButtonTool6_11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool6_11.SharedPropsInternal.Caption = "Dolů"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1_1, ButtonTool2_3, ButtonTool3_5, ButtonTool4_7, ButtonTool5_9, ButtonTool6_11})
        '
        'ctlTemplateItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraGrid1)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplateItems_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlTemplateItems"
        Me.Size = New System.Drawing.Size(844, 489)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplateItems_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraGrid1 As Core.IxleZaGrid

End Class
