Namespace Uzivatele.Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlUctyUzivatele
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImgTool As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents Grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ImgFolders As System.Windows.Forms.ImageList
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Users_Ucty_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Users_Ucty_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Users_Ucty_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlUctyUzivatele))
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        ButtonTool1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        ButtonTool4 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        ButtonTool5 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        PopupMenuTool1 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        ButtonTool3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Appearance2 = New Infragistics.Win.Appearance
        ButtonTool7 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Appearance3 = New Infragistics.Win.Appearance
        ButtonTool10 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Appearance1 = New Infragistics.Win.Appearance
        PopupMenuTool2 = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        ButtonTool2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        ButtonTool6 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        ButtonTool8 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        ButtonTool9 = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditPrava")
        ButtonTool11 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hesla")
        ButtonTool13 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        ButtonTool12 = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditPrava")
        ButtonTool14 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Appearance4 = New Infragistics.Win.Appearance
        ButtonTool15 = New Infragistics.Win.UltraWinToolbars.ButtonTool("Hesla")
        Me.ImgTool = New System.Windows.Forms.ImageList(Me.components)
        Me.Grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ImgFolders = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgTool
        '
        Me.ImgTool.ImageStream = CType(resources.GetObject("ImgTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgTool.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgTool.Images.SetKeyName(0, "")
        Me.ImgTool.Images.SetKeyName(1, "")
        Me.ImgTool.Images.SetKeyName(2, "")
        Me.ImgTool.Images.SetKeyName(3, "")
        Me.ImgTool.Images.SetKeyName(4, "")
        Me.ImgTool.Images.SetKeyName(5, "")
        Me.ImgTool.Images.SetKeyName(6, "")
        Me.ImgTool.Images.SetKeyName(7, "")
        Me.ImgTool.Images.SetKeyName(8, "")
        Me.ImgTool.Images.SetKeyName(9, "")
        Me.ImgTool.Images.SetKeyName(10, "")
        Me.ImgTool.Images.SetKeyName(11, "")
        Me.ImgTool.Images.SetKeyName(12, "")
        Me.ImgTool.Images.SetKeyName(13, "")
        Me.ImgTool.Images.SetKeyName(14, "")
        Me.ImgTool.Images.SetKeyName(15, "")
        Me.ImgTool.Images.SetKeyName(16, "")
        Me.ImgTool.Images.SetKeyName(17, "")
        Me.ImgTool.Images.SetKeyName(18, "")
        Me.ImgTool.Images.SetKeyName(19, "")
        Me.ImgTool.Images.SetKeyName(20, "")
        Me.ImgTool.Images.SetKeyName(21, "")
        Me.ImgTool.Images.SetKeyName(22, "")
        Me.ImgTool.Images.SetKeyName(23, "")
        Me.ImgTool.Images.SetKeyName(24, "")
        Me.ImgTool.Images.SetKeyName(25, "")
        Me.ImgTool.Images.SetKeyName(26, "")
        Me.ImgTool.Images.SetKeyName(27, "")
        Me.ImgTool.Images.SetKeyName(28, "")
        Me.ImgTool.Images.SetKeyName(29, "")
        '
        'Grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mnPopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        UltraGridBand2.ColHeadersVisible = False
        UltraGridBand2.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Raised
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.Size = New System.Drawing.Size(392, 228)
        Me.Grd.TabIndex = 237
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
        Me.ImgFolders.Images.SetKeyName(12, "")
        Me.ImgFolders.Images.SetKeyName(13, "")
        Me.ImgFolders.Images.SetKeyName(14, "")
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar2.DockedRow = 0
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool4, ButtonTool5, PopupMenuTool1})
        UltraToolbar2.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar2.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.NotPresent
        Appearance2.Image = My.Resources.Resources.New1
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool3.SharedProps.Caption = "Nový"
        ButtonTool3.SharedProps.Tag = "<LS:2038#>"
        Appearance3.Image = My.Resources.Resources.Edit1
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedProps.Caption = "Otevřít"
        ButtonTool7.SharedProps.Tag = "<LS:2039#>"
        Appearance1.Image = My.Resources.Resources.Delete
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool10.SharedProps.Caption = "Odstranit"
        ButtonTool10.SharedProps.Tag = "<LS:2040#>"
        PopupMenuTool2.SharedProps.Caption = "mnPopUp"
        PopupMenuTool2.SharedProps.Visible = False
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool6, ButtonTool8, ButtonTool9, ButtonTool11, ButtonTool13})
        ButtonTool12.SharedProps.Caption = "Oprávnění účtu"
        ButtonTool12.SharedProps.Tag = "<LS:2041#>"
        Appearance4.Image = My.Resources.Resources.RefreshB_16
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool14.SharedProps.Caption = "Aktualizovat"
        ButtonTool14.SharedProps.Tag = "<LS:2042#>"
        ButtonTool15.SharedProps.Caption = "Hesla k tomuto účtu"
        ButtonTool15.SharedProps.Tag = "<LS:2043#>"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool7, ButtonTool10, PopupMenuTool2, ButtonTool12, ButtonTool14, ButtonTool15})
        '
        '_Synaptic_Users_Ucty_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.Name = "_Synaptic_Users_Ucty_Toolbars_Dock_Area_Left"
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 228)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Users_Ucty_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(392, 0)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.Name = "_Synaptic_Users_Ucty_Toolbars_Dock_Area_Right"
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 228)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Users_Ucty_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.Name = "_Synaptic_Users_Ucty_Toolbars_Dock_Area_Top"
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(392, 0)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 228)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(392, 28)
        Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlUctyUzivatele
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Users_Ucty_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlUctyUzivatele"
        Me.Size = New System.Drawing.Size(392, 256)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
