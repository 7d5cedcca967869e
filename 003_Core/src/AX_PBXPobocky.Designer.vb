<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_PBXPobocky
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim Add9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Edit9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Delete9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Add10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Edit10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Delete10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Refresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim Add11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Edit11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Delete11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Refresh2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(616, 310)
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add9, Edit9, Delete9})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance2.Image = Global.Core.My.Resources.Resources._New
        Add10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        Add10.SharedPropsInternal.Caption = "Nová"
        Appearance3.Image = Global.Core.My.Resources.Resources.Edit
        Edit10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        Edit10.SharedPropsInternal.Caption = "Otevřít"
        Appearance4.Image = Global.Core.My.Resources.Resources.Delete
        Delete10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        Delete10.SharedPropsInternal.Caption = "Odstranit"
        Appearance5.Image = Global.Core.My.Resources.Resources.RefreshB_16
        Refresh1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        Refresh1.SharedPropsInternal.Caption = "Aktualizovat"
        PopupMenuTool1.SharedPropsInternal.Caption = "PopupMenuTool1"
        Edit11.InstanceProps.IsFirstInGroup = True
        Refresh2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add11, Edit11, Delete11, Refresh2})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Add10, Edit10, Delete10, Refresh1, PopupMenuTool1})
        '
        '_AX_PBXPobocky_Toolbars_Dock_Area_Left
        '
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.Name = "_AX_PBXPobocky_Toolbars_Dock_Area_Left"
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 310)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PBXPobocky_Toolbars_Dock_Area_Right
        '
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(616, 0)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.Name = "_AX_PBXPobocky_Toolbars_Dock_Area_Right"
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 310)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PBXPobocky_Toolbars_Dock_Area_Top
        '
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.Name = "_AX_PBXPobocky_Toolbars_Dock_Area_Top"
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(616, 0)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PBXPobocky_Toolbars_Dock_Area_Bottom
        '
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 310)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.Name = "_AX_PBXPobocky_Toolbars_Dock_Area_Bottom"
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(616, 25)
        Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'AX_PBXPobocky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._AX_PBXPobocky_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_PBXPobocky_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_PBXPobocky_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_PBXPobocky_Toolbars_Dock_Area_Bottom)
        Me.Name = "AX_PBXPobocky"
        Me.Size = New System.Drawing.Size(616, 335)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_PBXPobocky_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PBXPobocky_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PBXPobocky_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PBXPobocky_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
