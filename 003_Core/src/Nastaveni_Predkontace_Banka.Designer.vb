<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nastaveni_Predkontace_Banka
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_Refresh")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Nastaveni_Predkontace_Banka))
        Me.pc_img_Err = New System.Windows.Forms.PictureBox()
        Me.pc_img_Ok = New System.Windows.Forms.PictureBox()
        Me.Grd_Ukoly = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ImgSystem = New System.Windows.Forms.PictureBox()
        Me.ImgUser = New System.Windows.Forms.PictureBox()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pc_img_Err
        '
        Me.pc_img_Err.Image = CType(resources.GetObject("pc_img_Err.Image"), System.Drawing.Image)
        Me.pc_img_Err.Location = New System.Drawing.Point(264, 305)
        Me.pc_img_Err.Name = "pc_img_Err"
        Me.pc_img_Err.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Err.TabIndex = 302
        Me.pc_img_Err.TabStop = False
        Me.pc_img_Err.Visible = False
        '
        'pc_img_Ok
        '
        Me.pc_img_Ok.Image = CType(resources.GetObject("pc_img_Ok.Image"), System.Drawing.Image)
        Me.pc_img_Ok.Location = New System.Drawing.Point(296, 305)
        Me.pc_img_Ok.Name = "pc_img_Ok"
        Me.pc_img_Ok.Size = New System.Drawing.Size(20, 26)
        Me.pc_img_Ok.TabIndex = 303
        Me.pc_img_Ok.TabStop = False
        Me.pc_img_Ok.Visible = False
        '
        'Grd_Ukoly
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd_Ukoly, "mn_PopUp")
        Me.Grd_Ukoly.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.FontData.Name = "Tahoma"
        Me.Grd_Ukoly.DisplayLayout.Appearance = Appearance1
        Me.Grd_Ukoly.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.Default
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Ukoly.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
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
        Me.Grd_Ukoly.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance3.BackColor = System.Drawing.Color.Azure
        Appearance3.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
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
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Grd_Ukoly.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd_Ukoly.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd_Ukoly.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance6.BackColor = System.Drawing.Color.LightCyan
        Appearance6.BackColor2 = System.Drawing.Color.LightBlue
        Appearance6.BackColorAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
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
        Me.Grd_Ukoly.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Ukoly.Name = "Grd_Ukoly"
        Me.Grd_Ukoly.Size = New System.Drawing.Size(752, 364)
        Me.Grd_Ukoly.TabIndex = 301
        Me.Grd_Ukoly.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        '
        '_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top
        '
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.Name = "_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top"
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(752, 0)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom
        '
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 364)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.Name = "_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom"
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(752, 28)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left
        '
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.Name = "_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left"
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 364)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right
        '
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(752, 0)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.Name = "_Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right"
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 364)
        Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ImgSystem
        '
        Me.ImgSystem.Image = CType(resources.GetObject("ImgSystem.Image"), System.Drawing.Image)
        Me.ImgSystem.Location = New System.Drawing.Point(322, 121)
        Me.ImgSystem.Name = "ImgSystem"
        Me.ImgSystem.Size = New System.Drawing.Size(20, 26)
        Me.ImgSystem.TabIndex = 304
        Me.ImgSystem.TabStop = False
        Me.ImgSystem.Visible = False
        '
        'ImgUser
        '
        Me.ImgUser.Image = CType(resources.GetObject("ImgUser.Image"), System.Drawing.Image)
        Me.ImgUser.Location = New System.Drawing.Point(366, 124)
        Me.ImgUser.Name = "ImgUser"
        Me.ImgUser.Size = New System.Drawing.Size(20, 26)
        Me.ImgUser.TabIndex = 306
        Me.ImgUser.TabStop = False
        Me.ImgUser.Visible = False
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
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, PopupMenuTool1, ButtonTool4})
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool5.SharedProps.Caption = "Nová"
        Appearance10.Image = My.Resources.Edit
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool6.SharedProps.Caption = "Otevřít"
        Appearance11.Image = My.Resources.Delete1
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool7.SharedProps.Caption = "Odstranit"
        PopupMenuTool2.SharedProps.Caption = "mn_PopUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool11.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11})
        Appearance12.Image = My.Resources.Refresh_16
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool12.SharedProps.Caption = "Aktualizovat"
        Appearance13.Image = My.Resources.Save_Move_Up
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool13.SharedProps.Caption = "Export"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, PopupMenuTool2, ButtonTool12, ButtonTool13})
        '
        'Nastaveni_Predkontace_Banka
        '
        Me.Controls.Add(Me.Grd_Ukoly)
        Me.Controls.Add(Me.ImgSystem)
        Me.Controls.Add(Me.ImgUser)
        Me.Controls.Add(Me.pc_img_Err)
        Me.Controls.Add(Me.pc_img_Ok)
        Me.Controls.Add(Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom)
        Me.Name = "Nastaveni_Predkontace_Banka"
        Me.Size = New System.Drawing.Size(752, 392)
        CType(Me.pc_img_Err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img_Ok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Ukoly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pc_img_Err As System.Windows.Forms.PictureBox
    Friend WithEvents pc_img_Ok As System.Windows.Forms.PictureBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Grd_Ukoly As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ImgSystem As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUser As System.Windows.Forms.PictureBox
    Friend WithEvents _Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Predkontace_Polozky_Nakup_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
