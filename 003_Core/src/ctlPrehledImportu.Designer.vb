<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPrehledImportu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Grd As IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Detail")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Detail")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Grd = New Core.IxleZaGrid
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.IsSuspended = False
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(448, 316)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 205
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.Grd.ViewAddButton = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool6})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Standard
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.InheritFromGroup
        Appearance2.Image = Global.Core.My.Resources.Resources.Shortcut_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool3.SharedPropsInternal.Caption = "Detail importu"
        ButtonTool3.SharedPropsInternal.Tag = "<LS:2523#>"
        Appearance1.Image = Global.Core.My.Resources.Resources.close_16_a
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool4.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:2524#>"
        Appearance3.Image = Global.Core.My.Resources.Resources.Refresh_16
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool5.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool5.SharedPropsInternal.Tag = "<LS:2525#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool4, ButtonTool5})
        '
        '_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.Name = "_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left"
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 316)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(448, 28)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.Name = "_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right"
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 316)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.Name = "_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top"
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(448, 28)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 344)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(448, 0)
        Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlPrehledImportu
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Importy_Prehled_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlPrehledImportu"
        Me.Size = New System.Drawing.Size(448, 344)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
