<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSkupinykNazvu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Public WithEvents Grd_Produkty As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pc_img As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImgArchived As System.Windows.Forms.PictureBox
    Friend WithEvents img_Info As System.Windows.Forms.PictureBox
    Friend WithEvents pc_img2 As System.Windows.Forms.PictureBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Ukaz_Cross_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ukaz_Cross_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ukaz_Cross_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Ukaz_Cross_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSkupinykNazvu))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim tlac_Aktualizovat As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Grd_Produkty = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.pc_img = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ImgArchived = New System.Windows.Forms.PictureBox
        Me.img_Info = New System.Windows.Forms.PictureBox
        Me.pc_img2 = New System.Windows.Forms.PictureBox
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd_Produkty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImgArchived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pc_img2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd_Produkty
        '
        Me.Grd_Produkty.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.FontData.Name = "Tahoma"
        Me.Grd_Produkty.DisplayLayout.Appearance = Appearance1
        Me.Grd_Produkty.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd_Produkty.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Produkty.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Produkty.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd_Produkty.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd_Produkty.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleRowSelector = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.Grd_Produkty.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd_Produkty.DisplayLayout.Override.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.Grd_Produkty.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd_Produkty.DisplayLayout.Override.CellPadding = 0
        Me.Grd_Produkty.DisplayLayout.Override.CellSpacing = 0
        Me.Grd_Produkty.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.VisibleRows
        Appearance2.BackColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor = System.Drawing.Color.Gainsboro
        Appearance2.BorderColor2 = System.Drawing.Color.Transparent
        Appearance2.BorderColor3DBase = System.Drawing.Color.Transparent
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.ItalicAsString = "False"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.Grd_Produkty.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.Grd_Produkty.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance3.BackColor = System.Drawing.Color.Azure
        Appearance3.BackColor2 = System.Drawing.Color.AliceBlue
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.Color.PaleTurquoise
        Appearance3.BorderColor2 = System.Drawing.Color.Transparent
        Appearance3.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Produkty.DisplayLayout.Override.HotTrackRowAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.White
        Appearance4.BorderColor2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor3DBase = System.Drawing.Color.Transparent
        Me.Grd_Produkty.DisplayLayout.Override.RowAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.Grd_Produkty.DisplayLayout.Override.RowSelectorAppearance = Appearance5
        Me.Grd_Produkty.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.StateButtons
        Me.Grd_Produkty.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.Grd_Produkty.DisplayLayout.Override.RowSpacingAfter = 0
        Me.Grd_Produkty.DisplayLayout.Override.RowSpacingBefore = 0
        Appearance6.BackColor = System.Drawing.Color.LightCyan
        Appearance6.BackColor2 = System.Drawing.Color.LightBlue
        Appearance6.BackColorAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BorderColor2 = System.Drawing.Color.White
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.Grd_Produkty.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.White
        Me.Grd_Produkty.DisplayLayout.Override.SummaryFooterAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Me.Grd_Produkty.DisplayLayout.Override.SummaryFooterCaptionAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Me.Grd_Produkty.DisplayLayout.Override.SummaryValueAppearance = Appearance9
        Me.Grd_Produkty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Produkty.Location = New System.Drawing.Point(0, 1)
        Me.Grd_Produkty.Name = "Grd_Produkty"
        Me.Grd_Produkty.Size = New System.Drawing.Size(707, 361)
        Me.Grd_Produkty.TabIndex = 247
        Me.Grd_Produkty.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        '
        'pc_img
        '
        Me.pc_img.Image = CType(resources.GetObject("pc_img.Image"), System.Drawing.Image)
        Me.pc_img.Location = New System.Drawing.Point(380, 203)
        Me.pc_img.Name = "pc_img"
        Me.pc_img.Size = New System.Drawing.Size(20, 26)
        Me.pc_img.TabIndex = 248
        Me.pc_img.TabStop = False
        Me.pc_img.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(707, 1)
        Me.Panel2.TabIndex = 251
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ImgArchived)
        Me.GroupBox1.Controls.Add(Me.img_Info)
        Me.GroupBox1.Location = New System.Drawing.Point(223, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 78)
        Me.GroupBox1.TabIndex = 255
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'ImgArchived
        '
        Me.ImgArchived.Image = CType(resources.GetObject("ImgArchived.Image"), System.Drawing.Image)
        Me.ImgArchived.Location = New System.Drawing.Point(49, 27)
        Me.ImgArchived.Name = "ImgArchived"
        Me.ImgArchived.Size = New System.Drawing.Size(32, 24)
        Me.ImgArchived.TabIndex = 1
        Me.ImgArchived.TabStop = False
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
        'pc_img2
        '
        Me.pc_img2.Image = CType(resources.GetObject("pc_img2.Image"), System.Drawing.Image)
        Me.pc_img2.Location = New System.Drawing.Point(420, 219)
        Me.pc_img2.Name = "pc_img2"
        Me.pc_img2.Size = New System.Drawing.Size(20, 26)
        Me.pc_img2.TabIndex = 249
        Me.pc_img2.TabStop = False
        Me.pc_img2.Visible = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        tlac_Aktualizovat.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, tlac_Aktualizovat})
        UltraToolbar1.Text = "tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.RowBands
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance14.Image = Global.Core.My.Resources.Resources.Shortcut_16
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool5.SharedProps.Caption = "Otevřít"
        ButtonTool5.SharedProps.Tag = "<LS:2688#>"
        Appearance15.Image = Global.Core.My.Resources.Resources.Refresh_16
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance15
        ButtonTool6.SharedProps.Caption = "Aktualizovat"
        ButtonTool6.SharedProps.Tag = "<LS:2689#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6})
        '
        '_Ukaz_Cross_Toolbars_Dock_Area_Left
        '
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.Name = "_Ukaz_Cross_Toolbars_Dock_Area_Left"
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 362)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ukaz_Cross_Toolbars_Dock_Area_Right
        '
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(707, 0)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.Name = "_Ukaz_Cross_Toolbars_Dock_Area_Right"
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 362)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ukaz_Cross_Toolbars_Dock_Area_Top
        '
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.Name = "_Ukaz_Cross_Toolbars_Dock_Area_Top"
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(707, 0)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Ukaz_Cross_Toolbars_Dock_Area_Bottom
        '
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 362)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.Name = "_Ukaz_Cross_Toolbars_Dock_Area_Bottom"
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(707, 28)
        Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'FrmSkupinykNazvu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(707, 390)
        Me.Controls.Add(Me.Grd_Produkty)
        Me.Controls.Add(Me.pc_img)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pc_img2)
        Me.Controls.Add(Me._Ukaz_Cross_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Ukaz_Cross_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Ukaz_Cross_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Ukaz_Cross_Toolbars_Dock_Area_Bottom)
        Me.Name = "FrmSkupinykNazvu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seznam skladových čísel"
        CType(Me.Grd_Produkty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ImgArchived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pc_img2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
