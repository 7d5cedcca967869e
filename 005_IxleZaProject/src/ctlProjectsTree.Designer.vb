<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectsTree
    Inherits System.Windows.Forms.UserControl

    'UserControl esp ·učastn· iniciaci komponent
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

    'Vyial pro Designer formu.
    Private components As System.ComponentModel.IContainer

    'POZN¡MKA: NßsledujÝcφ procedura je pro Windows Form Designer.
    'Lze ji pou₧φt k jejφ modifikaci. 
    'Nepou₧φvejte editor inesen. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTreeColumnSet1 As Infragistics.Win.UltraWinTree.UltraTreeColumnSet = New Infragistics.Win.UltraWinTree.UltraTreeColumnSet()
        Dim UltraTreeColumnSet2 As Infragistics.Win.UltraWinTree.UltraTreeColumnSet = New Infragistics.Win.UltraWinTree.UltraTreeColumnSet()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Me.UltraTree1 = New Infragistics.Win.UltraWinTree.UltraTree()
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ctlProjectsTree_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.UltraTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlProjectsTree_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlProjectsTree_Fill_Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTree1
        '
        UltraTreeColumnSet1.Key = "aaasss"
        UltraTreeColumnSet2.Key = "vvvvdfff"
        Me.UltraTree1.ColumnSettings.ColumnSets.Add(UltraTreeColumnSet1)
        Me.UltraTree1.ColumnSettings.ColumnSets.Add(UltraTreeColumnSet2)
        Me.UltraTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTree1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTree1.Name = "UltraTree1"
        Me.UltraTree1.Size = New System.Drawing.Size(794, 448)
        Me.UltraTree1.TabIndex = 0
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(794, 25)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 473)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(794, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Left
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Name = "_ctlTemplates_Toolbars_Dock_Area_Left"
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 448)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(794, 25)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 448)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlProjectsTree_Fill_Panel
        '
        '
        'ctlProjectsTree_Fill_Panel.ClientArea
        '
        Me.ctlProjectsTree_Fill_Panel.ClientArea.Controls.Add(Me.UltraTree1)
        Me.ctlProjectsTree_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlProjectsTree_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlProjectsTree_Fill_Panel.Location = New System.Drawing.Point(0, 25)
        Me.ctlProjectsTree_Fill_Panel.Name = "ctlProjectsTree_Fill_Panel"
        Me.ctlProjectsTree_Fill_Panel.Size = New System.Drawing.Size(794, 448)
        Me.ctlProjectsTree_Fill_Panel.TabIndex = 9
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, LabelTool1, ButtonTool7})
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance6.Image = My.Resources.Resources.Edit
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool6.SharedPropsInternal.Caption = "Upravit"
        Appearance2.Image = My.Resources.Resources.Refresh_16
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedPropsInternal.Caption = "Aktualizovat"
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool2, LabelTool2})
        '
        'ctlProjectsTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlProjectsTree_Fill_Panel)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlProjectsTree"
        Me.Size = New System.Drawing.Size(794, 473)
        CType(Me.UltraTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlProjectsTree_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlProjectsTree_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraTree1 As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlProjectsTree_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
