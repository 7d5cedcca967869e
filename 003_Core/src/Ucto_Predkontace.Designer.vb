<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ucto_Predkontace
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

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AX_Kontakty_Telefony_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TxtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim Tool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Tool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Tool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Tool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Tool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.TxtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor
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
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar4.DockedRow = 0
        Tool27.InstanceProps.IsFirstInGroup = True
        Tool99.InstanceProps.IsFirstInGroup = True
        UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool98, Tool27, Tool28, Tool99})
        UltraToolbar4.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar4.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        Appearance1.Image = My.Resources.Resources.Edit
        Tool29.SharedProps.AppearancesSmall.Appearance = Appearance1
        Tool29.SharedProps.Caption = "Otevřít"
        Tool29.SharedProps.Tag = "<LS:774#>"
        Appearance2.Image = My.Resources.Resources.Export
        Tool30.SharedProps.AppearancesSmall.Appearance = Appearance2
        Tool30.SharedProps.Caption = "Export"
        Tool30.SharedProps.Tag = "<LS:775#>"
        Appearance3.Image = My.Resources.Resources._New
        Tool31.SharedProps.AppearancesSmall.Appearance = Appearance3
        Tool31.SharedProps.Caption = "Nový"
        Tool31.SharedProps.Tag = "<LS:776#>"
        Appearance5.Image = My.Resources.Resources.Delete
        Tool32.SharedProps.AppearancesSmall.Appearance = Appearance5
        Tool32.SharedProps.Caption = "Odstranit"
        Tool32.SharedProps.Tag = "<LS:777#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tool29, Tool30, Tool31, Tool32})
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Top"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(418, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 184)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(418, 28)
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
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 184)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right
        '
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(418, 0)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Name = "_AX_Kontakty_Telefony_Toolbars_Dock_Area_Right"
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 184)
        Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Grd
        '
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Appearance = Appearance8
        UltraGridBand1.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.Grd.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Grd.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.CellPadding = 0
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance31.BackColor = System.Drawing.Color.Gainsboro
        Appearance31.BorderColor = System.Drawing.Color.Gainsboro
        Appearance31.BorderColor2 = System.Drawing.Color.Transparent
        Appearance31.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance31.FontData.BoldAsString = "False"
        Appearance31.FontData.ItalicAsString = "False"
        Appearance31.FontData.Name = "Tahoma"
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance31
        Me.Grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance32.BackColor = System.Drawing.Color.Azure
        Appearance32.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance32.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance32.BorderColor2 = System.Drawing.Color.Transparent
        Appearance32.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.HotTrackRowAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BorderColor = System.Drawing.Color.White
        Appearance33.BorderColor2 = System.Drawing.Color.Transparent
        Appearance33.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd.DisplayLayout.Override.RowSelectorAppearance = Appearance34
        Me.Grd.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.Standard
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance35.BackColor = System.Drawing.Color.LightCyan
        Appearance35.BackColor2 = System.Drawing.Color.LightBlue
        Appearance35.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance35.BorderColor2 = System.Drawing.Color.White
        Appearance35.BorderColor3DBase = System.Drawing.Color.White
        Appearance35.FontData.Name = "Tahoma"
        Appearance35.ForeColor = System.Drawing.Color.Black
        Me.Grd.DisplayLayout.Override.SelectedRowAppearance = Appearance35
        Appearance36.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterAppearance = Appearance36
        Appearance39.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance39
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BorderColor = System.Drawing.Color.Silver
        Appearance40.FontData.BoldAsString = "True"
        Appearance40.FontData.Name = "Tahoma"
        Me.Grd.DisplayLayout.Override.SummaryValueAppearance = Appearance40
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 22)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(418, 162)
        Me.Grd.TabIndex = 213
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'TxtFind
        '
        Appearance4.Image = My.Resources.Resources.Find_16
        Me.TxtFind.Appearance = Appearance4
        Me.TxtFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.TxtFind.Location = New System.Drawing.Point(0, 0)
        Me.TxtFind.Name = "TxtFind"
        Me.TxtFind.Size = New System.Drawing.Size(418, 22)
        Me.TxtFind.TabIndex = 219
        '
        'Ucto_Predkontace
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.TxtFind)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._AX_Kontakty_Telefony_Toolbars_Dock_Area_Top)
        Me.Name = "Ucto_Predkontace"
        Me.Size = New System.Drawing.Size(418, 212)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
