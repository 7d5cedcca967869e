Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetPracovniSmeny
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Me.grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(557, 363)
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
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool5, ButtonTool10})
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = Global.Core.My.Resources.Resources._New
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool3.SharedProps.Caption = "Nová"
        ButtonTool3.SharedProps.Tag = "<LS:1168#>"
        Appearance2.Image = Global.Core.My.Resources.Resources.Edit
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "Upravit"
        ButtonTool2.SharedProps.Tag = "<LS:1169#>"
        Appearance5.Image = Global.Core.My.Resources.Resources.Delete
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool4.SharedProps.Caption = "Odstranit"
        ButtonTool4.SharedProps.Tag = "<LS:1170#>"
        Appearance12.Image = Global.Core.My.Resources.Resources.RefreshB_16
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool13.SharedProps.Caption = "Aktualizovat"
        ButtonTool13.SharedProps.Tag = "<LS:1171#>"
        PopupMenuTool1.SharedProps.Caption = "PopupMenuTool1"
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool2, ButtonTool4, ButtonTool13, PopupMenuTool1})
        '
        '_AX_PracovniSmeny_Toolbars_Dock_Area_Left
        '
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.Name = "_AX_PracovniSmeny_Toolbars_Dock_Area_Left"
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 363)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PracovniSmeny_Toolbars_Dock_Area_Right
        '
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(557, 0)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.Name = "_AX_PracovniSmeny_Toolbars_Dock_Area_Right"
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 363)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PracovniSmeny_Toolbars_Dock_Area_Top
        '
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.Name = "_AX_PracovniSmeny_Toolbars_Dock_Area_Top"
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(557, 0)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_PracovniSmeny_Toolbars_Dock_Area_Bottom
        '
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 363)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.Name = "_AX_PracovniSmeny_Toolbars_Dock_Area_Bottom"
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(557, 27)
        Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlSetPracovniSmeny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._AX_PracovniSmeny_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_PracovniSmeny_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_PracovniSmeny_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_PracovniSmeny_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlSetPracovniSmeny"
        Me.Size = New System.Drawing.Size(557, 390)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_PracovniSmeny_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmeny_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmeny_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_PracovniSmeny_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
End Namespace
