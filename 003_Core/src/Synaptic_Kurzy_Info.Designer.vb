<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Kurzy_Info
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim Tool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(574, 386)
        Me.Grd.TabIndex = 238
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.WindowsXP
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Text = "Tools"
        UltraToolbar1.Visible = False
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Tool1.SharedPropsInternal.Caption = "Aktualizovat"
        Tool1.SharedPropsInternal.Tag = "<LS:648#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool11})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool1, PopupMenuTool2})
        '
        '_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.Name = "_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left"
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 386)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(574, 0)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.Name = "_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right"
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 386)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.Name = "_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top"
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(574, 0)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 386)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(574, 0)
        Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Kurzy_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Kurzy_Info"
        Me.Size = New System.Drawing.Size(574, 386)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Kurzy_Info_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Info_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Info_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Info_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
