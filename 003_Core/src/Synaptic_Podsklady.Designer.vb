Imports InfraU = Infragistics.Win.UltraWinToolbars

Partial Class Synaptic_Podsklady
    Inherits System.Windows.Forms.UserControl

#Region "Win Form Designer"

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents _Synaptic_Podsklady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Podsklady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Podsklady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Podsklady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private components As System.ComponentModel.IContainer
    Public WithEvents Grd As IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As InfraU.UltraToolbarsManager
    Friend WithEvents ImgLocked As System.Windows.Forms.PictureBox

#Region "Component Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Edit_Tool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Add_Tool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Delete_Tool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim Refresh_Tool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim Edit_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Add_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Delete_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Export_Tool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Refresh_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Edit_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Delete_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Refresh_Tool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Export_Tool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synaptic_Podsklady))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Me.Grd = New IxleZaGrid
        Me.ImgLocked = New System.Windows.Forms.PictureBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.IsSuspended = False
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(408, 228)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 239
        Me.Grd.ViewAddButton = False
        '
        'ImgLocked
        '
        Me.ImgLocked.Image = CType(resources.GetObject("ImgLocked.Image"), System.Drawing.Image)
        Me.ImgLocked.Location = New System.Drawing.Point(150, 114)
        Me.ImgLocked.Name = "ImgLocked"
        Me.ImgLocked.Size = New System.Drawing.Size(22, 16)
        Me.ImgLocked.TabIndex = 241
        Me.ImgLocked.TabStop = False
        Me.ImgLocked.Visible = False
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
        Add_Tool.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Edit_Tool, Add_Tool, Delete_Tool, PopupMenuTool1, LabelTool1, Refresh_Tool})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        Add_Tool1.InstanceProps.IsFirstInGroup = True
        Export_Tool.InstanceProps.IsFirstInGroup = True
        Refresh_Tool1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Edit_Tool1, Add_Tool1, Delete_Tool1, Export_Tool, Refresh_Tool1})
        Appearance1.Image = My.Resources.Resources._New
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool1.SharedPropsInternal.Caption = "Nový"
        ButtonTool1.SharedPropsInternal.Tag = "<LS:1734#>"
        Appearance2.Image = My.Resources.Resources.Edit
        Edit_Tool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        Edit_Tool2.SharedPropsInternal.Caption = "Otevřít"
        Edit_Tool2.SharedPropsInternal.Tag = "<LS:1735#>"
        Appearance3.Image = My.Resources.Resources.close_16_a
        Delete_Tool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        Delete_Tool2.SharedPropsInternal.Caption = "Odstranit"
        Delete_Tool2.SharedPropsInternal.Tag = "<LS:1736#>"
        Appearance4.Image = My.Resources.Resources.Refresh_16
        Refresh_Tool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        Refresh_Tool2.SharedPropsInternal.Caption = "Aktualizovat"
        Refresh_Tool2.SharedPropsInternal.Tag = "<LS:1737#>"
        Appearance5.Image = My.Resources.Resources.Save_Move_Up
        Export_Tool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        Export_Tool1.SharedPropsInternal.Caption = "Export"
        Export_Tool1.SharedPropsInternal.Tag = "<LS:1738#>"
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool1, Edit_Tool2, Delete_Tool2, Refresh_Tool2, Export_Tool1, LabelTool2})
        '
        '_Synaptic_Podsklady_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.Name = "_Synaptic_Podsklady_Toolbars_Dock_Area_Left"
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 228)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Podsklady_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(408, 28)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Podsklady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 228)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Podsklady_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.Name = "_Synaptic_Podsklady_Toolbars_Dock_Area_Top"
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(408, 28)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Podsklady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 256)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Podsklady_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(408, 0)
        Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Synaptic_Podsklady
        '
        Me.Controls.Add(Me.ImgLocked)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Podsklady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Podsklady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Podsklady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Podsklady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Synaptic_Podsklady"
        Me.Size = New System.Drawing.Size(408, 256)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
#End Region

End Class
