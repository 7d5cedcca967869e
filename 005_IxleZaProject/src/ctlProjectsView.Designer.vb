<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjectsView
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
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool4 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Me.UltraGrid1 = New Core.IxleZaGrid
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGrid1
        '
        Me.UltraGrid1.AddButtonText = "Nová položka"
        Me.UltraGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid1.Location = New System.Drawing.Point(0, 25)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(845, 380)
        Me.UltraGrid1.StyleSetName = "gridstyle1"
        Me.UltraGrid1.TabIndex = 5
        Me.UltraGrid1.Text = "UltraGrid1"
        Me.UltraGrid1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraGrid1.ViewAddButton = False
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(845, 25)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 405)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(845, 0)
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
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 380)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(845, 25)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 380)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, LabelTool1, ButtonTool6})
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        '
        'ButtonTool3
        '
        Appearance4.Image = Global.IxleZa.Project.My.Resources.Resources.Edit
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool3.SharedPropsInternal.Caption = "Upravit"
        '
        'ButtonTool5
        '
        Appearance5.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_16
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool5.SharedPropsInternal.Caption = "Aktualizovat"
        '
        'LabelTool4
        '
        LabelTool4.SharedPropsInternal.Spring = True
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool5, LabelTool4})
        '
        'ctlProjectsView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraGrid1)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlProjectsView"
        Me.Size = New System.Drawing.Size(845, 405)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGrid1 As Core.IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
