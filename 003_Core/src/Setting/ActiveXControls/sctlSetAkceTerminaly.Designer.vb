Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetAkceTerminaly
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
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Me.grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(477, 374)
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        '
        '_AX_Akce_Terminaly_Toolbars_Dock_Area_Left
        '
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.Name = "_AX_Akce_Terminaly_Toolbars_Dock_Area_Left"
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 374)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar4.DockedRow = 0
        UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11})
        UltraToolbar4.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar4.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        UltraToolbar4.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        Appearance36.Image = My.Resources.Resources._New
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance36
        ButtonTool12.SharedProps.Caption = "Nová"
        ButtonTool12.SharedProps.Tag = "<LS:1207#>"
        Appearance37.Image = My.Resources.Resources.Edit
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance37
        ButtonTool13.SharedProps.Caption = "Upravit"
        ButtonTool13.SharedProps.Tag = "<LS:1208#>"
        Appearance38.Image = My.Resources.Resources.Delete
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance38
        ButtonTool14.SharedProps.Caption = "Odstanit"
        ButtonTool14.SharedProps.Tag = "<LS:1209#>"
        Appearance39.Image = My.Resources.Resources.RefreshB_16
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance39
        ButtonTool15.SharedProps.Caption = "Aktualizovat"
        ButtonTool15.SharedProps.Tag = "<LS:1210#>"
        PopupMenuTool2.SharedProps.Caption = "PopupMenuTool1"
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, PopupMenuTool2})
        '
        '_AX_Akce_Terminaly_Toolbars_Dock_Area_Right
        '
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(477, 0)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.Name = "_AX_Akce_Terminaly_Toolbars_Dock_Area_Right"
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 374)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Akce_Terminaly_Toolbars_Dock_Area_Top
        '
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.Name = "_AX_Akce_Terminaly_Toolbars_Dock_Area_Top"
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(477, 0)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 374)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.Name = "_AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom"
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(477, 27)
        Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlSetAkceTerminaly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlSetAkceTerminaly"
        Me.Size = New System.Drawing.Size(477, 401)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Akce_Terminaly_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Akce_Terminaly_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Akce_Terminaly_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Akce_Terminaly_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
End Namespace
