<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ucto_Denik_Zustatky
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Likvidace")
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ucto_Denik_Zustatky))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Me.CheckBox1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Grd_Ukoly = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ImgUser = New System.Windows.Forms.PictureBox
        Me.ImgSystem = New System.Windows.Forms.PictureBox
        Me.pc_img_Ok = New System.Windows.Forms.PictureBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.pc_img_Err = New System.Windows.Forms.PictureBox
        Me.AxFindBar2 = New Core.AXFindBar
        Me.AxGridInfo1 = New Core.AXGridInfo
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
        appearance1.BackColor = System.Drawing.Color.White
        appearance1.FontData.Name = "Tahoma"
        Me.Grd_Ukoly.DisplayLayout.Appearance = appearance1
        Me.Grd_Ukoly.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Both
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.Both
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.AllowSpanMoving
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Both
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.Both
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.Grd_Ukoly.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd_Ukoly.DisplayLayout.Override.CellPadding = 0
        Me.Grd_Ukoly.DisplayLayout.Override.CellSpacing = 0
        Me.Grd_Ukoly.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        appearance7.BackColor = System.Drawing.Color.Gainsboro
        appearance7.BorderColor = System.Drawing.Color.Gainsboro
        appearance7.BorderColor2 = System.Drawing.Color.Transparent
        appearance7.BorderColor3DBase = System.Drawing.Color.Transparent
        appearance7.FontData.BoldAsString = "False"
        appearance7.FontData.ItalicAsString = "False"
        appearance7.FontData.Name = "Tahoma"
        appearance7.ForeColor = System.Drawing.Color.Black
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderAppearance = appearance7
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        appearance2.BackColor = System.Drawing.Color.Azure
        appearance2.BackColor2 = System.Drawing.Color.AliceBlue
        appearance2.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance2.BorderColor = System.Drawing.Color.PaleTurquoise
        appearance2.BorderColor2 = System.Drawing.Color.Transparent
        appearance2.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Ukoly.DisplayLayout.Override.HotTrackRowAppearance = appearance2
        appearance3.BackColor = System.Drawing.Color.White
        appearance3.BorderColor = System.Drawing.Color.White
        appearance3.BorderColor2 = System.Drawing.Color.Transparent
        appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Ukoly.DisplayLayout.Override.RowAppearance = appearance3
        appearance4.BackColor = System.Drawing.Color.White
        appearance4.BackColor2 = System.Drawing.Color.Gainsboro
        appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorAppearance = appearance4
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd_Ukoly.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingBefore = 0
        appearance5.BackColor = System.Drawing.Color.LightCyan
        appearance5.BackColor2 = System.Drawing.Color.LightBlue
        appearance5.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance5.BorderColor = System.Drawing.Color.DeepSkyBlue
        appearance5.BorderColor2 = System.Drawing.Color.White
        appearance5.BorderColor3DBase = System.Drawing.Color.White
        appearance5.FontData.Name = "Tahoma"
        appearance5.ForeColor = System.Drawing.Color.Black
        Me.Grd_Ukoly.DisplayLayout.Override.SelectedRowAppearance = appearance5
        appearance8.BackColor = System.Drawing.Color.White
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryFooterAppearance = appearance8
        appearance6.BackColor = System.Drawing.Color.White
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryFooterCaptionAppearance = appearance6
        appearance9.BackColor = System.Drawing.Color.White
        appearance9.BorderColor = System.Drawing.Color.Silver
        appearance9.FontData.BoldAsString = "True"
        appearance9.FontData.Name = "Tahoma"
        Me.Grd_Ukoly.DisplayLayout.Override.SummaryValueAppearance = appearance9
        Me.Grd_Ukoly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Ukoly.Location = New System.Drawing.Point(0, 26)
        Me.Grd_Ukoly.Name = "Grd_Ukoly"
        Me.Grd_Ukoly.Size = New System.Drawing.Size(664, 251)
        Me.Grd_Ukoly.TabIndex = 285
        Me.Grd_Ukoly.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChange
        '
        'ImgUser
        '
        Me.ImgUser.Image = CType(ComponentResourceManager.GetObject("ImgUser.Image"), System.Drawing.Image)
        Me.ImgUser.Location = New System.Drawing.Point(366, 144)
        Me.ImgUser.Name = "ImgUser"
        Me.ImgUser.Size = New System.Drawing.Size(20, 26)
        Me.ImgUser.TabIndex = 289
        Me.ImgUser.TabStop = False
        Me.ImgUser.Visible = False
        '
        'ImgSystem
        '
        Me.ImgSystem.Image = CType(ComponentResourceManager.GetObject("ImgSystem.Image"), System.Drawing.Image)
        Me.ImgSystem.Location = New System.Drawing.Point(322, 141)
        Me.ImgSystem.Name = "ImgSystem"
        Me.ImgSystem.Size = New System.Drawing.Size(20, 26)
        Me.ImgSystem.TabIndex = 288
        Me.ImgSystem.TabStop = False
        Me.ImgSystem.Visible = False
        '
        'pc_img_Ok
        '
        Me.pc_img_Ok.Image = CType(ComponentResourceManager.GetObject("pc_img_Ok.Image"), System.Drawing.Image)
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
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, PopupMenuTool1, ButtonTool5})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Edge
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingBottom = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingLeft = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingRight = 0
        Me.UltraToolbarsManager1.ToolbarSettings.PaddingTop = 0
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool8.SharedProps.Caption = "Přidat"
        ButtonTool8.SharedProps.Tag = "<LS:571#>"
        ButtonTool9.SharedProps.Caption = "Upravit"
        ButtonTool9.SharedProps.Tag = "<LS:572#>"
        ButtonTool10.SharedProps.Caption = "Odstranit"
        ButtonTool10.SharedProps.Tag = "<LS:573#>"
        PopupMenuTool2.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3})
        Appearance10.Image = Global.Core.My.Resources.Resources.Refresh_16
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool4.SharedProps.Caption = "Aktualizovat"
        ButtonTool4.SharedProps.Tag = "<LS:574#>"
        Appearance11.Image = Global.Core.My.Resources.Resources.Save_Move_Up
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool6.SharedProps.Caption = "Export"
        ButtonTool6.SharedProps.Tag = "<LS:575#>"
        ControlContainerTool1.ControlName = "CheckBox1"
        ControlContainerTool1.SharedProps.Caption = "Likvidace"
        ControlContainerTool1.SharedProps.Tag = "<LS:576#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool10, PopupMenuTool2, ButtonTool4, ButtonTool6, ControlContainerTool1})
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(664, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 295)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(664, 25)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 295)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(664, 0)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Name = "_Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right"
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 295)
        Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'pc_img_Err
        '
        Me.pc_img_Err.Image = CType(ComponentResourceManager.GetObject("pc_img_Err.Image"), System.Drawing.Image)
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
        Me.AxFindBar2.FilterValueFrom = 0
        Me.AxFindBar2.FilterValueTo = 0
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
        Me.AxFindBar2.TOPValue = Core.AXFindBar.TopSelectEnum.Top_5000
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
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.Grd_Ukoly
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 277)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(664, 18)
        Me.AxGridInfo1.TabIndex = 309
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'Ucto_Denik_Zustatky
        '
        Me.Controls.Add(Me.Grd_Ukoly)
        Me.Controls.Add(Me.AxGridInfo1)
        Me.Controls.Add(Me.AxFindBar2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ImgSystem)
        Me.Controls.Add(Me.pc_img_Ok)
        Me.Controls.Add(Me.pc_img_Err)
        Me.Controls.Add(Me.ImgUser)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom)
        Me.Name = "Ucto_Denik_Zustatky"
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
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Doklady_Uhrady_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents pc_img_Err As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AxFindBar2 As Core.AXFindBar
    Friend WithEvents AxGridInfo1 As Core.AXGridInfo

End Class
