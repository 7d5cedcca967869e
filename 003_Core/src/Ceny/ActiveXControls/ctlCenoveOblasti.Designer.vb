Namespace Ceny.ActiveXControls
Partial Class ctlCenoveOblasti
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlCenoveOblasti))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.img_Info = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mnPopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.Override.DefaultRowHeight = 10
        UltraGridBand1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        UltraGridBand1.SummaryFooterCaption = ""
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.GroupByBox.ButtonConnectorColor = System.Drawing.Color.LightGray
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = CType(16, Infragistics.Win.UIElementBorderStyle)
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance2.BackColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor2 = System.Drawing.Color.Transparent
        Appearance2.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.ItalicAsString = "False"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance3.BackColor = System.Drawing.Color.Azure
        Appearance3.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.White
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd.DisplayLayout.Override.RowSizing = CType(4, Infragistics.Win.UltraWinGrid.RowSizing)
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance6.BackColor = System.Drawing.Color.LightCyan
        Appearance6.BackColor2 = System.Drawing.Color.LightBlue
        Appearance6.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BorderColor2 = System.Drawing.Color.White
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Override.SummaryValueAppearance = Appearance9
        Me.Grd.DisplayLayout.PriorityScrolling = True
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(794, 392)
        Me.Grd.TabIndex = 238
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.img_Info)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 78)
        Me.GroupBox1.TabIndex = 243
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'img_Info
        '
        Me.img_Info.Image = CType(resources.GetObject("img_Info.Image"), System.Drawing.Image)
        Me.img_Info.Location = New System.Drawing.Point(14, 28)
        Me.img_Info.Name = "img_Info"
        Me.img_Info.Size = New System.Drawing.Size(32, 24)
        Me.img_Info.TabIndex = 0
        Me.img_Info.TabStop = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Soubory Excel (*.xls)|*.xls"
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
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool1, ButtonTool5})
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance10.Image = My.Resources.Edit
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool6.SharedProps.Caption = "Otevřít"
        ButtonTool6.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F6
        ButtonTool6.SharedProps.Tag = "<LS:27#>"
        Appearance11.Image = My.Resources.Save_Move_Up
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool7.SharedProps.Caption = "Export"
        ButtonTool7.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        ButtonTool7.SharedProps.Tag = "<LS:28#>"
        Appearance12.Image = My.Resources._New
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool8.SharedProps.Caption = "Nová"
        ButtonTool8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F5
        ButtonTool8.SharedProps.Tag = "<LS:29#>"
        Appearance13.Image = My.Resources.Delete
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool9.SharedProps.Caption = "Odstranit"
        ButtonTool9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F8
        ButtonTool9.SharedProps.Tag = "<LS:30#>"
        PopupMenuTool2.SharedProps.Caption = "mnPopUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool11.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14})
        Appearance14.Image = My.Resources.Refresh_16
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool15.SharedProps.Caption = "Aktualizovat"
        ButtonTool15.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool15.SharedProps.Tag = "<LS:31#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, PopupMenuTool2, ButtonTool15})
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(794, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 392)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(794, 28)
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
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 392)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(794, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 392)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlCenoveOblasti
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlCenoveOblasti"
        Me.Size = New System.Drawing.Size(794, 420)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents img_Info As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid

End Class
End Namespace
