<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nastaveni_Dopravy_Polozky
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImgFolders As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Nastaveni_Dopravy_Polozky))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim Edit_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Add_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Delete_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Export_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim mnPopUp As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim mnRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnRefresh")
        Dim tl_Edit_Radek As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tl_Export As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tl_New As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tl_Delete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnPopUp2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim tl_Edit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Add_Radek As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Delete_Radek As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim tl_Export_Radek As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim tl_Refresh_Radek As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnRefresh")
        Dim tl_Aktualizuj As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnRefresh")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.ImgFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New IxleZaGrid()
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ImgLists = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        UltraToolbar1.DockedRow = 0
        Add_Button.InstanceProps.IsFirstInGroup = True
        Export_Button.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Edit_Button, Add_Button, Delete_Button, Export_Button, mnPopUp, LabelTool1, mnRefresh})
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance11.Image = My.Resources.Resources.Edit
        tl_Edit_Radek.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        tl_Edit_Radek.SharedPropsInternal.Caption = "Otevřít"
        tl_Edit_Radek.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F6
        tl_Edit_Radek.SharedPropsInternal.Tag = "<LS:1422#>"
        Appearance12.Image = My.Resources.Resources.Save_Move_Up
        tl_Export.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        tl_Export.SharedPropsInternal.Caption = "Export"
        tl_Export.SharedPropsInternal.Tag = "<LS:1423#>"
        Appearance13.Image = My.Resources.Resources._New
        tl_New.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        tl_New.SharedPropsInternal.Caption = "Nová"
        tl_New.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        tl_New.SharedPropsInternal.Tag = "<LS:1424#>"
        Appearance14.Image = My.Resources.Resources.Delete
        tl_Delete.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        tl_Delete.SharedPropsInternal.Caption = "Odstranit"
        tl_Delete.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F8
        tl_Delete.SharedPropsInternal.Tag = "<LS:1425#>"
        mnPopUp2.SharedPropsInternal.Caption = "mnPopUp"
        mnPopUp2.SharedPropsInternal.Visible = False
        Add_Radek.InstanceProps.IsFirstInGroup = True
        tl_Export_Radek.InstanceProps.IsFirstInGroup = True
        tl_Refresh_Radek.InstanceProps.IsFirstInGroup = True
        mnPopUp2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {tl_Edit, Add_Radek, Delete_Radek, tl_Export_Radek, tl_Refresh_Radek})
        Appearance7.Image = My.Resources.Resources.Refresh_16
        tl_Aktualizuj.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        tl_Aktualizuj.SharedPropsInternal.Caption = "Aktualizovat"
        tl_Aktualizuj.SharedPropsInternal.Tag = "<LS:1426#>"
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {tl_Edit_Radek, tl_Export, tl_New, tl_Delete, mnPopUp2, tl_Aktualizuj, LabelTool2})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mnPopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 28)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(596, 340)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 213
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.Grd.ViewAddButton = False
        '
        '_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top
        '
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.Name = "_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top"
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(596, 28)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom
        '
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 368)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.Name = "_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom"
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(596, 0)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left
        '
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.Name = "_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left"
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 340)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right
        '
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(596, 28)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.Name = "_Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right"
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 340)
        Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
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
        'Nastaveni_Dopravy_Polozky
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top)
        Me.Name = "Nastaveni_Dopravy_Polozky"
        Me.Size = New System.Drawing.Size(596, 368)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ImgLists As System.Windows.Forms.ImageList
    Public WithEvents Grd As IxleZaGrid
    Friend WithEvents _Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Nastaveni_Dopravy_Polozky_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
