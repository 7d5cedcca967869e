<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mzdy_Nastaveni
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
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mzdy_Nastaveni))
        Me.mn_Delete = New System.Windows.Forms.MenuItem()
        Me.mn_Refresh = New System.Windows.Forms.MenuItem()
        Me.mn_Edit = New System.Windows.Forms.MenuItem()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.mn_Export = New System.Windows.Forms.MenuItem()
        Me.ImgFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.ImgLists = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mn_Add = New System.Windows.Forms.MenuItem()
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mn_Delete
        '
        Me.mn_Delete.Index = 2
        Me.mn_Delete.Text = "Odstranit"
        '
        'mn_Refresh
        '
        Me.mn_Refresh.Index = 4
        Me.mn_Refresh.Text = "Aktualizovat "
        '
        'mn_Edit
        '
        Me.mn_Edit.Index = 1
        Me.mn_Edit.Text = "Upravit"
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
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        ButtonTool5.SharedProps.Caption = "Otevřít"
        ButtonTool6.SharedProps.Caption = "Export"
        ButtonTool7.SharedProps.Caption = "Nové"
        ButtonTool8.SharedProps.Caption = "Odstranit"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        '
        '_Mzdy_Nastaveni_Toolbars_Dock_Area_Top
        '
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Name = "_Mzdy_Nastaveni_Toolbars_Dock_Area_Top"
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(520, 25)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom
        '
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 251)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Name = "_Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom"
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(520, 27)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Mzdy_Nastaveni_Toolbars_Dock_Area_Left
        '
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Name = "_Mzdy_Nastaveni_Toolbars_Dock_Area_Left"
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 226)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Mzdy_Nastaveni_Toolbars_Dock_Area_Right
        '
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(520, 25)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Name = "_Mzdy_Nastaveni_Toolbars_Dock_Area_Right"
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 226)
        Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'mn_Export
        '
        Me.mn_Export.Index = 6
        Me.mn_Export.Text = "Export"
        '
        'ImgFolders
        '
        Me.ImgFolders.ImageStream = CType(resources.GetObject("ImgFolders.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgFolders.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgFolders.Images.SetKeyName(0, "")
        Me.ImgFolders.Images.SetKeyName(1, "")
        Me.ImgFolders.Images.SetKeyName(2, "")
        Me.ImgFolders.Images.SetKeyName(3, "")
        Me.ImgFolders.Images.SetKeyName(4, "")
        Me.ImgFolders.Images.SetKeyName(5, "")
        Me.ImgFolders.Images.SetKeyName(6, "")
        Me.ImgFolders.Images.SetKeyName(7, "")
        Me.ImgFolders.Images.SetKeyName(8, "")
        Me.ImgFolders.Images.SetKeyName(9, "")
        Me.ImgFolders.Images.SetKeyName(10, "")
        Me.ImgFolders.Images.SetKeyName(11, "")
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'ImgLists
        '
        Me.ImgLists.ImageStream = CType(resources.GetObject("ImgLists.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLists.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLists.Images.SetKeyName(0, "")
        Me.ImgLists.Images.SetKeyName(1, "")
        Me.ImgLists.Images.SetKeyName(2, "")
        Me.ImgLists.Images.SetKeyName(3, "")
        Me.ImgLists.Images.SetKeyName(4, "")
        Me.ImgLists.Images.SetKeyName(5, "")
        Me.ImgLists.Images.SetKeyName(6, "")
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "-"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mn_Add, Me.mn_Edit, Me.mn_Delete, Me.MenuItem4, Me.mn_Refresh, Me.MenuItem5, Me.mn_Export})
        '
        'mn_Add
        '
        Me.mn_Add.Index = 0
        Me.mn_Add.Text = "Přidat"
        '
        'Grd
        '
        Me.Grd.ContextMenu = Me.ContextMenu1
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand1.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand1.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.FilterDropDownButtonImageActive = CType(resources.GetObject("Grd.DisplayLayout.FilterDropDownButtonImageActive"), System.Drawing.Image)
        Me.Grd.DisplayLayout.InterBandSpacing = 10
        Me.Grd.DisplayLayout.RowConnectorColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Grd.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 25)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(520, 226)
        Me.Grd.TabIndex = 223
        '
        'Mzdy_Nastaveni
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._Mzdy_Nastaveni_Toolbars_Dock_Area_Top)
        Me.Name = "Mzdy_Nastaveni"
        Me.Size = New System.Drawing.Size(520, 278)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mn_Delete As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Refresh As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Edit As System.Windows.Forms.MenuItem
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents mn_Export As System.Windows.Forms.MenuItem
    Friend WithEvents ImgFolders As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ImgLists As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mn_Add As System.Windows.Forms.MenuItem
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents _Mzdy_Nastaveni_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Mzdy_Nastaveni_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Mzdy_Nastaveni_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Mzdy_Nastaveni_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
