<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ucto_Denik_DPH
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Grd_Ukoly As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ImgUser As System.Windows.Forms.PictureBox
    Friend WithEvents ImgSystem As System.Windows.Forms.PictureBox
    Friend WithEvents pc_img_Ok As System.Windows.Forms.PictureBox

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ucto_Denik_DPH))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Likvidace")
        Me.CheckBox1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Grd_Ukoly = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ImgUser = New System.Windows.Forms.PictureBox()
        Me.ImgSystem = New System.Windows.Forms.PictureBox()
        Me.pc_img_Ok = New System.Windows.Forms.PictureBox()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.pc_img_Err = New System.Windows.Forms.PictureBox()
        Me.AxFindBar2 = New AXFindBar()
        Me.InfoLabel1 = New Core.InfoLabel()
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(256, 192)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 16)
        Me.CheckBox1.TabIndex = 299
        Me.CheckBox1.Text = "Úplná likvidace"
        Me.CheckBox1.Visible = False
        '
        'Grd_Ukoly
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd_Ukoly, "mn_PopUp")
        Me.Grd_Ukoly.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.FontData.Name = "Tahoma"
        Me.Grd_Ukoly.DisplayLayout.Appearance = Appearance1
        Me.Grd_Ukoly.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowMultiCellOperations = CType(0, Infragistics.Win.UltraWinGrid.AllowMultiCellOperation)
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRow = CType(16, Infragistics.Win.UIElementBorderStyle)
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Grd_Ukoly.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd_Ukoly.DisplayLayout.Override.CellPadding = 0
        Me.Grd_Ukoly.DisplayLayout.Override.CellSpacing = 0
        Me.Grd_Ukoly.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance2.BackColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor2 = System.Drawing.Color.Transparent
        Appearance2.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.ItalicAsString = "False"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderStyle = CType(4, Infragistics.Win.HeaderStyle)
        Appearance3.BackColor = System.Drawing.Color.Azure
        Appearance3.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance3.BackColorAlpha = CType(2, Infragistics.Win.Alpha)
        Appearance3.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance3.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Ukoly.DisplayLayout.Override.HotTrackRowAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.White
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Ukoly.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance5.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorStyle = CType(1, Infragistics.Win.HeaderStyle)
        Me.Grd_Ukoly.DisplayLayout.Override.RowSizing = CType(4, Infragistics.Win.UltraWinGrid.RowSizing)
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance6.BackColor = System.Drawing.Color.LightCyan
        Appearance6.BackColor2 = System.Drawing.Color.LightBlue
        Appearance6.BackColorAlpha = CType(1, Infragistics.Win.Alpha)
        Appearance6.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance6.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BorderColor2 = System.Drawing.Color.White
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.Grd_Ukoly.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryFooterAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryValueAppearance = Appearance9
        Me.Grd_Ukoly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Ukoly.Location = New System.Drawing.Point(0, 48)
        Me.Grd_Ukoly.Name = "Grd_Ukoly"
        Me.Grd_Ukoly.Size = New System.Drawing.Size(664, 247)
        Me.Grd_Ukoly.TabIndex = 285
        Me.Grd_Ukoly.UpdateMode = CType(3, Infragistics.Win.UltraWinGrid.UpdateMode)
        '
        'ImgUser
        '
        Me.ImgUser.Image = CType(resources.GetObject("ImgUser.Image"), System.Drawing.Image)
        Me.ImgUser.Location = New System.Drawing.Point(366, 144)
        Me.ImgUser.Name = "ImgUser"
        Me.ImgUser.Size = New System.Drawing.Size(20, 26)
        Me.ImgUser.TabIndex = 289
        Me.ImgUser.TabStop = False
        Me.ImgUser.Visible = False
        '
        'ImgSystem
        '
        Me.ImgSystem.Image = CType(resources.GetObject("ImgSystem.Image"), System.Drawing.Image)
        Me.ImgSystem.Location = New System.Drawing.Point(322, 141)
        Me.ImgSystem.Name = "ImgSystem"
        Me.ImgSystem.Size = New System.Drawing.Size(20, 26)
        Me.ImgSystem.TabIndex = 288
        Me.ImgSystem.TabStop = False
        Me.ImgSystem.Visible = False
        '
        'pc_img_Ok
        '
        Me.pc_img_Ok.Image = CType(resources.GetObject("pc_img_Ok.Image"), System.Drawing.Image)
        Me.pc_img_Ok.Location = New System.Drawing.Point(296, 325)
        Me.pc_img_Ok.Name = "pc_img_Ok"
        Me.pc_img_Ok.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Ok.TabIndex = 287
        Me.pc_img_Ok.TabStop = False
        Me.pc_img_Ok.Visible = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = CType(3, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool1, ButtonTool5})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = CType(1, Infragistics.Win.UltraWinToolbars.GrabHandleStyle)
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingBottom = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingLeft = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingRight = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingTop = 0
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance10.Image = My.Resources._New
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool6.SharedProps.Caption = "Nová"
        ButtonTool6.SharedProps.Tag = "<LS:542#>"
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.Image = My.Resources.Edit
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool7.SharedProps.Caption = "Otevřít"
        ButtonTool7.SharedProps.Tag = "<LS:543#>"
        Appearance12.Image = My.Resources.Delete
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool8.SharedProps.Caption = "Odstranit"
        ButtonTool8.SharedProps.Tag = "<LS:544#>"
        PopupMenuTool2.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13})
        Appearance13.Image = My.Resources.Refresh_16
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool14.SharedProps.Caption = "Aktualizovat"
        ButtonTool14.SharedProps.Tag = "<LS:545#>"
        Appearance14.Image = My.Resources.Save_Move_Up
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool15.SharedProps.Caption = "Export"
        ButtonTool15.SharedProps.Tag = "<LS:546#>"
        ControlContainerTool1.ControlName = "CheckBox1"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, PopupMenuTool2, ButtonTool14, ButtonTool15, ControlContainerTool1})
        '
        '_Ucto_Denik_DPH_Toolbars_Dock_Area_Top
        '
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.Name = "_Ucto_Denik_DPH_Toolbars_Dock_Area_Top"
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(664, 0)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom
        '
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 295)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.Name = "_Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom"
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(664, 25)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ucto_Denik_DPH_Toolbars_Dock_Area_Left
        '
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.Name = "_Ucto_Denik_DPH_Toolbars_Dock_Area_Left"
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 295)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ucto_Denik_DPH_Toolbars_Dock_Area_Right
        '
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(664, 0)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.Name = "_Ucto_Denik_DPH_Toolbars_Dock_Area_Right"
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 295)
        Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'pc_img_Err
        '
        Me.pc_img_Err.Image = CType(resources.GetObject("pc_img_Err.Image"), System.Drawing.Image)
        Me.pc_img_Err.Location = New System.Drawing.Point(264, 325)
        Me.pc_img_Err.Name = "pc_img_Err"
        Me.pc_img_Err.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Err.TabIndex = 286
        Me.pc_img_Err.TabStop = False
        Me.pc_img_Err.Visible = False
        '
        'AxFindBar2
        '
        Me.AxFindBar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.AxFindBar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxFindBar2.DockControl = Nothing
        Me.AxFindBar2.FilterDate = False
        Me.AxFindBar2.FilterDateCheckVisible = False
        Me.AxFindBar2.FilterDateFrom = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar2.FilterDateTo = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar2.FilterDateVisible = False
        Me.AxFindBar2.FilterValue = False
        Me.AxFindBar2.FilterValueFrom = 0.0R
        Me.AxFindBar2.FilterValueTo = 0.0R
        Me.AxFindBar2.FilterValueVisible = False
        Me.AxFindBar2.FindButtonCaption = "Hledat"
        Me.AxFindBar2.FindButtonVisible = False
        Me.AxFindBar2.FindedText = ""
        Me.AxFindBar2.FindVisible = False
        Me.AxFindBar2.Grid = Nothing
        Me.AxFindBar2.GridDesignerVisible = True
        Me.AxFindBar2.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar2.HiddenColumns = ""
        Me.AxFindBar2.Location = New System.Drawing.Point(0, 0)
        Me.AxFindBar2.Name = "AxFindBar2"
        Me.AxFindBar2.Size = New System.Drawing.Size(664, 26)
        Me.AxFindBar2.SwitchDateButtonVisible = False
        Me.AxFindBar2.TabIndex = 304
        Me.AxFindBar2.TOPValue = AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar2.UCTCtvrtleti = 1
        Me.AxFindBar2.UCTCtvrtletiChecked = False
        Me.AxFindBar2.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar2.UCTCtvrtletiVisible = False
        Me.AxFindBar2.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar2.UCTDatumVisible = False
        Me.AxFindBar2.UCTMesic = 8
        Me.AxFindBar2.UCTMesicChecked = False
        Me.AxFindBar2.UCTMesicCheckVisible = False
        Me.AxFindBar2.UCTMesicVisible = False
        Me.AxFindBar2.UCTRok = 2006
        Me.AxFindBar2.UCTRokChecked = False
        Me.AxFindBar2.UCTRokCheckVisible = False
        Me.AxFindBar2.UCTRokVisible = False
        Me.AxFindBar2.ViewTOPSelect = False
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 26)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(664, 22)
        Me.InfoLabel1.TabIndex = 314
        Me.InfoLabel1.UnlockButton = False
        '
        'Ucto_Denik_DPH
        '
        Me.Controls.Add(Me.Grd_Ukoly)
        Me.Controls.Add(Me.InfoLabel1)
        Me.Controls.Add(Me.AxFindBar2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ImgSystem)
        Me.Controls.Add(Me.pc_img_Ok)
        Me.Controls.Add(Me.pc_img_Err)
        Me.Controls.Add(Me.ImgUser)
        Me.Controls.Add(Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom)
        Me.Name = "Ucto_Denik_DPH"
        Me.Size = New System.Drawing.Size(664, 320)
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Ucto_Denik_DPH_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ucto_Denik_DPH_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ucto_Denik_DPH_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ucto_Denik_DPH_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents pc_img_Err As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AxFindBar2 As AXFindBar
    Friend WithEvents InfoLabel1 As Core.InfoLabel
End Class
