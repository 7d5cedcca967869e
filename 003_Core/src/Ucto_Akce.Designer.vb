<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ucto_Akce
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TxtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance1.Image = Global.Core.My.Resources.Resources.Edit
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool5.SharedProps.Caption = "Otevřít"
        ButtonTool5.SharedProps.Tag = "<LS:699#>"
        Appearance2.Image = Global.Core.My.Resources.Resources.Export
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Caption = "Export"
        ButtonTool6.SharedProps.Tag = "<LS:700#>"
        Appearance3.Image = Global.Core.My.Resources.Resources._New
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedProps.Caption = "Nová"
        ButtonTool7.SharedProps.Tag = "<LS:701#>"
        Appearance4.Image = Global.Core.My.Resources.Resources.Delete
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedProps.Caption = "Odstranit"
        ButtonTool8.SharedProps.Tag = "<LS:702#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(608, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 314)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(608, 28)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Left
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Left"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 314)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(608, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 314)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Grd
        '
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand1.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 22)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(608, 292)
        Me.Grd.TabIndex = 213
        '
        'TxtFind
        '
        Appearance5.Image = Global.Core.My.Resources.Resources.Find_16
        Me.TxtFind.Appearance = Appearance5
        Me.TxtFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtFind.Location = New System.Drawing.Point(0, 0)
        Me.TxtFind.Name = "TxtFind"
        Me.TxtFind.Size = New System.Drawing.Size(608, 22)
        Me.TxtFind.TabIndex = 219
        '
        'Ucto_Akce
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.TxtFind)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top)
        Me.Name = "Ucto_Akce"
        Me.Size = New System.Drawing.Size(608, 342)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TxtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
