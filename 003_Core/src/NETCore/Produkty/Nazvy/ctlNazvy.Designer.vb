Namespace NETCore.Produkty.Nazvy
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlNazvy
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
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pmnTools")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtFindSkupina = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtFindPodskupina = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtFindSortiment = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel2.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindPodskupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.UltraGroupBox4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel2.Size = New System.Drawing.Size(696, 441)
        Me.Panel2.TabIndex = 428
        '
        'UltraGroupBox4
        '
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Appearance72.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox4.Appearance = Appearance72
        Appearance71.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance71.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance71.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance71
        Me.UltraGroupBox4.ContentPadding.Top = 2
        Me.UltraGroupBox4.Controls.Add(Me.Panel3)
        Me.UltraGroupBox4.Controls.Add(Me.Panel4)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox4.Location = New System.Drawing.Point(15, 15)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(666, 411)
        Me.UltraGroupBox4.TabIndex = 339
        Me.UltraGroupBox4.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraGroupBox4.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Grd)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Left)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Right)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Top)
        Me.Panel3.Controls.Add(Me._Panel3_Toolbars_Dock_Area_Bottom)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 36)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(660, 372)
        Me.Panel3.TabIndex = 230
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "pmnTools")
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance28
        Me.Grd.DisplayLayout.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = CType(0, Infragistics.Win.UltraWinGrid.AllowMultiCellOperation)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = CType(1, Infragistics.Win.UltraWinGrid.RowLayoutSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowMoving)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = CType(1, Infragistics.Win.UltraWinGrid.RowLayoutSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing)
        Me.Grd.DisplayLayout.Override.BorderStyleCell = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.BorderStyleRow = CType(16, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = CType(2, Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode)
        Appearance29.BackColor = System.Drawing.Color.Gainsboro
        Appearance29.BorderColor = System.Drawing.Color.Gainsboro
        Appearance29.BorderColor2 = System.Drawing.Color.Transparent
        Appearance29.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.FontData.ItalicAsString = "False"
        Appearance29.FontData.Name = "Tahoma"
        Appearance29.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance29
        Me.Grd.DisplayLayout.Override.HeaderStyle = CType(4, Infragistics.Win.HeaderStyle)
        Appearance26.BackColor = System.Drawing.Color.Azure
        Appearance26.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance26.BackColorAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance26.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance26.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance26.BorderColor2 = System.Drawing.Color.Transparent
        Appearance26.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance26
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BorderColor = System.Drawing.Color.White
        Appearance19.BorderColor2 = System.Drawing.Color.Transparent
        Appearance19.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance19
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance43.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance43
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = CType(1, Infragistics.Win.HeaderStyle)
        Me.Grd.DisplayLayout.Override.RowSizing = CType(4, Infragistics.Win.UltraWinGrid.RowSizing)
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance70.BackColor = System.Drawing.Color.LightCyan
        Appearance70.BackColor2 = System.Drawing.Color.LightBlue
        Appearance70.BackColorAlpha = CType(1, Infragistics.Win.Alpha)
        Appearance70.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance70.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance70.BorderColor2 = System.Drawing.Color.White
        Appearance70.BorderColor3DBase = System.Drawing.Color.White
        Appearance70.FontData.Name = "Tahoma"
        Appearance70.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance70
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(660, 346)
        Me.Grd.TabIndex = 27
        Me.Grd.UpdateMode = CType(3, Infragistics.Win.UltraWinGrid.UpdateMode)
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 346)
        Me._Panel3_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance66.BackGradientStyle = CType(23, Infragistics.Win.GradientStyle)
        Appearance66.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance66.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance66.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.Appearance = Appearance66
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance20.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance20
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel3
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.UltraToolbarsManager1.MenuSettings.ToolAppearance = Appearance59
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = CType(6, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool12, ButtonTool13, ButtonTool5})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.Appearance = Appearance15
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingBottom = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingLeft = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingRight = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingTop = 0
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance27
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance2.Image = My.Resources.Resources.Delete
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Caption = "Odstranit"
        ButtonTool6.SharedProps.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        ButtonTool6.SharedProps.Tag = "<LS:2650#>"
        PopupMenuTool2.SharedProps.Caption = "pmnTools"
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool9, ButtonTool11, ButtonTool10, ButtonTool2, ButtonTool3})
        Appearance1.Image = My.Resources.Resources._New
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool15.SharedProps.Caption = "Nová"
        ButtonTool15.SharedProps.Tag = "<LS:2651#>"
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.Image = My.Resources.Resources.Edit
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool7.SharedProps.Caption = "Otevřít"
        ButtonTool7.SharedProps.Tag = "<LS:2652#>"
        ButtonTool14.SharedProps.Caption = "Sloučit karty"
        ButtonTool14.SharedProps.Tag = "<LS:2653#>"
        Appearance67.Image = My.Resources.Resources.Refresh_16
        ButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance67
        ButtonTool1.SharedProps.Caption = "Aktualizovat"
        ButtonTool1.SharedProps.Tag = "<LS:2654#>"
        Appearance34.Image = My.Resources.Resources.Save_Move_Up
        ButtonTool16.SharedProps.AppearancesSmall.Appearance = Appearance34
        ButtonTool16.SharedProps.Caption = "Export"
        ButtonTool16.SharedProps.Tag = "<LS:2655#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, PopupMenuTool2, ButtonTool15, ButtonTool7, ButtonTool14, ButtonTool1, ButtonTool16})
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(660, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 346)
        Me._Panel3_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel3_Toolbars_Dock_Area_Top
        '
        Me._Panel3_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel3_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.Name = "_Panel3_Toolbars_Dock_Area_Top"
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(660, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 346)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(660, 26)
        Me._Panel3_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtFind)
        Me.Panel4.Controls.Add(Me.txtFindSkupina)
        Me.Panel4.Controls.Add(Me.txtFindPodskupina)
        Me.Panel4.Controls.Add(Me.txtFindSortiment)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(660, 34)
        Me.Panel4.TabIndex = 341
        '
        'txtFind
        '
        Me.txtFind.AccessibleDescription = "Editors"
        Me.txtFind.AccessibleName = "Editors"
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BackColor2 = System.Drawing.Color.White
        Appearance65.BorderColor = System.Drawing.Color.Silver
        Appearance65.Image = My.Resources.Resources.Find_16
        Me.txtFind.Appearance = Appearance65
        Me.txtFind.BackColor = System.Drawing.Color.White
        Me.txtFind.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtFind.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFind.Location = New System.Drawing.Point(6, 3)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.NullText = "Zde vepište hledaný název nebo jeho část..."
        Appearance74.FontData.ItalicAsString = "True"
        Appearance74.FontData.Name = "Tahoma"
        Appearance74.ForeColor = System.Drawing.Color.DarkGray
        Appearance74.Image = My.Resources.Resources.Find_16
        Me.txtFind.NullTextAppearance = Appearance74
        Me.txtFind.Size = New System.Drawing.Size(169, 20)
        Me.txtFind.TabIndex = 229
        Me.txtFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFindSkupina
        '
        Me.txtFindSkupina.AccessibleDescription = "Editors"
        Me.txtFindSkupina.AccessibleName = "Editors"
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Appearance32.Image = My.Resources.Resources.Find_16
        Me.txtFindSkupina.Appearance = Appearance32
        Me.txtFindSkupina.BackColor = System.Drawing.Color.White
        Me.txtFindSkupina.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtFindSkupina.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindSkupina.Location = New System.Drawing.Point(506, 3)
        Me.txtFindSkupina.Name = "txtFindSkupina"
        Me.txtFindSkupina.NullText = "Hledaná skupina..."
        Appearance33.FontData.ItalicAsString = "True"
        Appearance33.FontData.Name = "Tahoma"
        Appearance33.ForeColor = System.Drawing.Color.DarkGray
        Appearance33.Image = My.Resources.Resources.Find_16
        Me.txtFindSkupina.NullTextAppearance = Appearance33
        Me.txtFindSkupina.Size = New System.Drawing.Size(154, 20)
        Me.txtFindSkupina.TabIndex = 232
        Me.txtFindSkupina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFindPodskupina
        '
        Me.txtFindPodskupina.AccessibleDescription = "Editors"
        Me.txtFindPodskupina.AccessibleName = "Editors"
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BackColor2 = System.Drawing.Color.White
        Appearance69.BorderColor = System.Drawing.Color.Silver
        Appearance69.Image = My.Resources.Resources.Find_16
        Me.txtFindPodskupina.Appearance = Appearance69
        Me.txtFindPodskupina.BackColor = System.Drawing.Color.White
        Me.txtFindPodskupina.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtFindPodskupina.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindPodskupina.Location = New System.Drawing.Point(342, 3)
        Me.txtFindPodskupina.Name = "txtFindPodskupina"
        Me.txtFindPodskupina.NullText = "Hledaná podskupina..."
        Appearance16.FontData.ItalicAsString = "True"
        Appearance16.FontData.Name = "Tahoma"
        Appearance16.ForeColor = System.Drawing.Color.DarkGray
        Appearance16.Image = My.Resources.Resources.Find_16
        Me.txtFindPodskupina.NullTextAppearance = Appearance16
        Me.txtFindPodskupina.Size = New System.Drawing.Size(159, 20)
        Me.txtFindPodskupina.TabIndex = 231
        Me.txtFindPodskupina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFindSortiment
        '
        Me.txtFindSortiment.AccessibleDescription = "Editors"
        Me.txtFindSortiment.AccessibleName = "Editors"
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Appearance13.Image = My.Resources.Resources.Find_16
        Me.txtFindSortiment.Appearance = Appearance13
        Me.txtFindSortiment.BackColor = System.Drawing.Color.White
        Me.txtFindSortiment.BorderStyle = CType(4, Infragistics.Win.UIElementBorderStyle)
        Me.txtFindSortiment.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindSortiment.Location = New System.Drawing.Point(181, 3)
        Me.txtFindSortiment.Name = "txtFindSortiment"
        Me.txtFindSortiment.NullText = "Hledaný sortiment..."
        Appearance84.FontData.ItalicAsString = "True"
        Appearance84.FontData.Name = "Tahoma"
        Appearance84.ForeColor = System.Drawing.Color.DarkGray
        Appearance84.Image = My.Resources.Resources.Find_16
        Me.txtFindSortiment.NullTextAppearance = Appearance84
        Me.txtFindSortiment.Size = New System.Drawing.Size(155, 20)
        Me.txtFindSortiment.TabIndex = 230
        Me.txtFindSortiment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ctlNazvy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel2)
        Me.Name = "ctlNazvy"
        Me.Size = New System.Drawing.Size(696, 441)
        Me.Panel2.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindPodskupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtFindSkupina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFindPodskupina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFindSortiment As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
End Namespace
