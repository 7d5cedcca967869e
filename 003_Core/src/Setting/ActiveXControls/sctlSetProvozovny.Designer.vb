Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetProvozovny
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents AppStylistRuntime1 As Infragistics.Win.AppStyling.Runtime.AppStylistRuntime
    Friend WithEvents SctlProvozovny1 As sctlProvozovny
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _set_Provozovny_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Provozovny_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Provozovny_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_Provozovny_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AxCaption1 = New AXCaption()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.AppStylistRuntime1 = New Infragistics.Win.AppStyling.Runtime.AppStylistRuntime(Me.components)
        Me.SctlProvozovny1 = New sctlProvozovny()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._set_Provozovny_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Provozovny_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Provozovny_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Provozovny"
        Me.AxCaption1.Description = "Zde můžete měnit nastavení provozoven."
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Admin_tools_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(736, 60)
        Me.AxCaption1.TabIndex = 305
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(200, 100)
        '
        'SctlProvozovny1
        '
        Me.SctlProvozovny1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlProvozovny1.Location = New System.Drawing.Point(0, 60)
        Me.SctlProvozovny1.Name = "SctlProvozovny1"
        Me.SctlProvozovny1.ReadOnlyList = False
        Me.SctlProvozovny1.Size = New System.Drawing.Size(736, 384)
        Me.SctlProvozovny1.TabIndex = 306
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.FormDisplayStyle)
        '
        '_set_Provozovny_Toolbars_Dock_Area_Left
        '
        Me._set_Provozovny_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Provozovny_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._set_Provozovny_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_Provozovny_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Provozovny_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._set_Provozovny_Toolbars_Dock_Area_Left.Name = "_set_Provozovny_Toolbars_Dock_Area_Left"
        Me._set_Provozovny_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 444)
        Me._set_Provozovny_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Provozovny_Toolbars_Dock_Area_Right
        '
        Me._set_Provozovny_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Provozovny_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._set_Provozovny_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_Provozovny_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Provozovny_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(736, 0)
        Me._set_Provozovny_Toolbars_Dock_Area_Right.Name = "_set_Provozovny_Toolbars_Dock_Area_Right"
        Me._set_Provozovny_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 444)
        Me._set_Provozovny_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Provozovny_Toolbars_Dock_Area_Top
        '
        Me._set_Provozovny_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Provozovny_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._set_Provozovny_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_Provozovny_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Provozovny_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_Provozovny_Toolbars_Dock_Area_Top.Name = "_set_Provozovny_Toolbars_Dock_Area_Top"
        Me._set_Provozovny_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(736, 0)
        Me._set_Provozovny_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_Provozovny_Toolbars_Dock_Area_Bottom
        '
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 444)
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.Name = "_set_Provozovny_Toolbars_Dock_Area_Bottom"
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(736, 0)
        Me._set_Provozovny_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlSetProvozovny
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SctlProvozovny1)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me._set_Provozovny_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_Provozovny_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_Provozovny_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_Provozovny_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlSetProvozovny"
        Me.Size = New System.Drawing.Size(736, 444)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxCaption1 As AXCaption

End Class
End Namespace
