<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synaptic_Kurzy
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Kurzy_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Kurzy_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Download")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TestValue")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Download")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Download")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("TestValue")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Band1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New Core.IxleZaGrid
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Synaptic_Kurzy_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.Name = "_Synaptic_Kurzy_Toolbars_Dock_Area_Left"
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 356)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.WindowsXP
        UltraTab1.DockedColumn = 0
        UltraTab1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        UltraTab1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, PopupMenuTool1, ButtonTool8})
        UltraTab1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraTab1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.True
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance4.Image = My.Resources.Resources.Save_Move_Up
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool7.SharedPropsInternal.Caption = "Export"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:687#>"
        Appearance8.Image = My.Resources.Resources.Internet_Search
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool4.SharedPropsInternal.Caption = "Načíst z internetu"
        PopupMenuTool3.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool3.SharedPropsInternal.Visible = False
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool5})
        Appearance6.Image = My.Resources.Resources.Execute_Security_Check
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool6.SharedPropsInternal.Caption = "Test vybrané měny"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool4, PopupMenuTool3, ButtonTool6})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Band1.ColHeadersVisible = False
        Band1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Band1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(Band1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(576, 356)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 237
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.Grd.ViewAddButton = False
        '
        '_Synaptic_Kurzy_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(576, 28)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.Name = "_Synaptic_Kurzy_Toolbars_Dock_Area_Right"
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 356)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Kurzy_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.Name = "_Synaptic_Kurzy_Toolbars_Dock_Area_Top"
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(576, 28)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Kurzy_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 384)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Kurzy_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(576, 0)
        Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Kurzy
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Kurzy_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Kurzy_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Kurzy_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Kurzy_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Kurzy"
        Me.Size = New System.Drawing.Size(576, 384)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
