Namespace NETCore.Produkty.Nazvy
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Get_Nazev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("pmnTools")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me._Panel3_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel3_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel3_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFindSkupina = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFindPodskupina = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFindSortiment = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtFindSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindPodskupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(660, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 25
        Me.BtnStorno.Tag = "<LS:2703#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.Location = New System.Drawing.Point(582, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 24
        Me.BtnOK.Tag = "<LS:2702#>"
        Me.BtnOK.Text = "OK"
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "pmnTools")
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance2
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = CType(0, Infragistics.Win.UltraWinGrid.AllowMultiCellOperation)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = CType(1, Infragistics.Win.UltraWinGrid.RowLayoutSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowMoving)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = CType(1, Infragistics.Win.UltraWinGrid.RowLayoutSizing)
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = CType(1, Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing)
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = CType(16, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = CType(2, Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode)
        Appearance3.BackColor = System.Drawing.Color.Gainsboro
        Appearance3.BorderColor = System.Drawing.Color.Gainsboro
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.ItalicAsString = "False"
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.Grd.DisplayLayout.Override.HeaderStyle = CType(4, Infragistics.Win.HeaderStyle)
        Appearance4.BackColor = System.Drawing.Color.Azure
        Appearance4.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance4.BackColorAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance4.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance4.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.White
        Appearance5.BorderColor2 = System.Drawing.Color.Transparent
        Appearance5.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance6.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance6
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = CType(1, Infragistics.Win.HeaderStyle)
        Me.Grd.DisplayLayout.Override.RowSizing = CType(4, Infragistics.Win.UltraWinGrid.RowSizing)
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance7.BackColor = System.Drawing.Color.LightCyan
        Appearance7.BackColor2 = System.Drawing.Color.LightBlue
        Appearance7.BackColorAlpha = CType(1, Infragistics.Win.Alpha)
        Appearance7.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance7.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance7.BorderColor2 = System.Drawing.Color.White
        Appearance7.BorderColor3DBase = System.Drawing.Color.White
        Appearance7.FontData.Name = "Tahoma"
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance7
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(706, 327)
        Me.Grd.TabIndex = 27
        Me.Grd.UpdateMode = CType(3, Infragistics.Win.UltraWinGrid.UpdateMode)
        '
        'UltraGroupBox4
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.Gray
        Me.UltraGroupBox4.Appearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance9.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance9.BorderColor = System.Drawing.Color.LightSlateGray
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance9
        Me.UltraGroupBox4.ContentPadding.Top = 2
        Me.UltraGroupBox4.Controls.Add(Me.Panel3)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox4.Location = New System.Drawing.Point(15, 49)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(712, 358)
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
        Me.Panel3.Location = New System.Drawing.Point(3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(706, 353)
        Me.Panel3.TabIndex = 230
        '
        '_Panel3_Toolbars_Dock_Area_Left
        '
        Me._Panel3_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel3_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel3_Toolbars_Dock_Area_Left.Name = "_Panel3_Toolbars_Dock_Area_Left"
        Me._Panel3_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 327)
        Me._Panel3_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance10.BackGradientStyle = CType(23, Infragistics.Win.GradientStyle)
        Appearance10.BorderColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BorderColor3DBase = System.Drawing.Color.WhiteSmoke
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.Appearance = Appearance10
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance11
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel3
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.UltraToolbarsManager1.MenuSettings.ToolAppearance = Appearance12
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = CType(6, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.Appearance = Appearance13
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingBottom = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingLeft = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingRight = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingTop = 0
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance14
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance15.Image = My.Resources.Delete
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance15
        ButtonTool5.SharedProps.Caption = "Odstranit"
        ButtonTool5.SharedProps.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        ButtonTool5.SharedProps.Tag = "<LS:2704#>"
        PopupMenuTool1.SharedProps.Caption = "pmnTools"
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool11.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11})
        Appearance16.Image = My.Resources._New
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance16
        ButtonTool12.SharedProps.Caption = "Nová"
        ButtonTool12.SharedProps.Tag = "<LS:2705#>"
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.Image = My.Resources.Edit
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance17
        ButtonTool13.SharedProps.Caption = "Otevřít"
        ButtonTool13.SharedProps.Tag = "<LS:2706#>"
        ButtonTool14.SharedProps.Caption = "Sloučit karty"
        ButtonTool14.SharedProps.Tag = "<LS:2707#>"
        Appearance18.Image = My.Resources.Refresh_16
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance18
        ButtonTool15.SharedProps.Caption = "Aktualizovat"
        ButtonTool15.SharedProps.Tag = "<LS:2708#>"
        Appearance19.Image = My.Resources.Save_Move_Up
        ButtonTool16.SharedProps.AppearancesSmall.Appearance = Appearance19
        ButtonTool16.SharedProps.Caption = "Export"
        ButtonTool16.SharedProps.Tag = "<LS:2709#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, PopupMenuTool1, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16})
        '
        '_Panel3_Toolbars_Dock_Area_Right
        '
        Me._Panel3_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel3_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(706, 0)
        Me._Panel3_Toolbars_Dock_Area_Right.Name = "_Panel3_Toolbars_Dock_Area_Right"
        Me._Panel3_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 327)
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
        Me._Panel3_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(706, 0)
        Me._Panel3_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel3_Toolbars_Dock_Area_Bottom
        '
        Me._Panel3_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel3_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me._Panel3_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel3_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.Black
        Me._Panel3_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 327)
        Me._Panel3_Toolbars_Dock_Area_Bottom.Name = "_Panel3_Toolbars_Dock_Area_Bottom"
        Me._Panel3_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(706, 26)
        Me._Panel3_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'txtFind
        '
        Me.txtFind.AccessibleDescription = "Editors"
        Me.txtFind.AccessibleName = "Editors"
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.White
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Appearance20.Image = My.Resources.Find_16
        Me.txtFind.Appearance = Appearance20
        Me.txtFind.BackColor = System.Drawing.Color.White
        Me.txtFind.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFind.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFind.Location = New System.Drawing.Point(3, 3)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.NullText = "Hledaný název..."
        Appearance21.FontData.ItalicAsString = "True"
        Appearance21.FontData.Name = "Tahoma"
        Appearance21.ForeColor = System.Drawing.Color.DarkGray
        Appearance21.Image = My.Resources.Find_16
        Me.txtFind.NullTextAppearance = Appearance21
        Me.txtFind.Size = New System.Drawing.Size(172, 20)
        Me.txtFind.TabIndex = 229
        Me.txtFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.UltraGroupBox4)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(15)
        Me.Panel2.Size = New System.Drawing.Size(742, 422)
        Me.Panel2.TabIndex = 340
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtFindSkupina)
        Me.Panel1.Controls.Add(Me.txtFindPodskupina)
        Me.Panel1.Controls.Add(Me.txtFindSortiment)
        Me.Panel1.Controls.Add(Me.txtFind)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(15, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 34)
        Me.Panel1.TabIndex = 340
        '
        'txtFindSkupina
        '
        Me.txtFindSkupina.AccessibleDescription = "Editors"
        Me.txtFindSkupina.AccessibleName = "Editors"
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Appearance22.Image = My.Resources.Find_16
        Me.txtFindSkupina.Appearance = Appearance22
        Me.txtFindSkupina.BackColor = System.Drawing.Color.White
        Me.txtFindSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFindSkupina.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindSkupina.Location = New System.Drawing.Point(537, 3)
        Me.txtFindSkupina.Name = "txtFindSkupina"
        Me.txtFindSkupina.NullText = "Hledaná skupina..."
        Appearance23.FontData.ItalicAsString = "True"
        Appearance23.FontData.Name = "Tahoma"
        Appearance23.ForeColor = System.Drawing.Color.DarkGray
        Appearance23.Image = My.Resources.Find_16
        Me.txtFindSkupina.NullTextAppearance = Appearance23
        Me.txtFindSkupina.Size = New System.Drawing.Size(172, 20)
        Me.txtFindSkupina.TabIndex = 232
        Me.txtFindSkupina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFindPodskupina
        '
        Me.txtFindPodskupina.AccessibleDescription = "Editors"
        Me.txtFindPodskupina.AccessibleName = "Editors"
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.Image = My.Resources.Find_16
        Me.txtFindPodskupina.Appearance = Appearance24
        Me.txtFindPodskupina.BackColor = System.Drawing.Color.White
        Me.txtFindPodskupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFindPodskupina.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindPodskupina.Location = New System.Drawing.Point(359, 3)
        Me.txtFindPodskupina.Name = "txtFindPodskupina"
        Me.txtFindPodskupina.NullText = "Hledaná podskupina..."
        Appearance25.FontData.ItalicAsString = "True"
        Appearance25.FontData.Name = "Tahoma"
        Appearance25.ForeColor = System.Drawing.Color.DarkGray
        Appearance25.Image = My.Resources.Find_16
        Me.txtFindPodskupina.NullTextAppearance = Appearance25
        Me.txtFindPodskupina.Size = New System.Drawing.Size(172, 20)
        Me.txtFindPodskupina.TabIndex = 231
        Me.txtFindPodskupina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtFindSortiment
        '
        Me.txtFindSortiment.AccessibleDescription = "Editors"
        Me.txtFindSortiment.AccessibleName = "Editors"
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Appearance26.Image = My.Resources.Find_16
        Me.txtFindSortiment.Appearance = Appearance26
        Me.txtFindSortiment.BackColor = System.Drawing.Color.White
        Me.txtFindSortiment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFindSortiment.DisplayStyle = CType(5, Infragistics.Win.EmbeddableElementDisplayStyle)
        Me.txtFindSortiment.Location = New System.Drawing.Point(181, 3)
        Me.txtFindSortiment.Name = "txtFindSortiment"
        Me.txtFindSortiment.NullText = "Hledaný sortiment..."
        Appearance27.FontData.ItalicAsString = "True"
        Appearance27.FontData.Name = "Tahoma"
        Appearance27.ForeColor = System.Drawing.Color.DarkGray
        Appearance27.Image = My.Resources.Find_16
        Me.txtFindSortiment.NullTextAppearance = Appearance27
        Me.txtFindSortiment.Size = New System.Drawing.Size(172, 20)
        Me.txtFindSortiment.TabIndex = 230
        Me.txtFindSortiment.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 422)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(742, 44)
        Me.Panel6.TabIndex = 427
        '
        'UltraLabel7
        '
        Appearance28.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance28.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance28.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance28
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(742, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Get_Nazev
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(742, 466)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(750, 493)
        Me.Name = "Get_Nazev"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Výběr názvu"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtFindSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindPodskupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel3_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents txtFindSortiment As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFindSkupina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFindPodskupina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
End Namespace
