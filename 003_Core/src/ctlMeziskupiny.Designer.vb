<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMeziskupiny
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tools")
        Dim EditTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim AddTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim DeleteTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ExportTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim RefreshTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim AddTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DeleteTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ExportTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim RefreshTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim EditTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim AddTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim DeleteTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ExportTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim RefreshTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.Grd = New Core.IxleZaGrid
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mnPopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 30)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(545, 348)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 203
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.Grd.ViewAddButton = False
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Top
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Top"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(545, 30)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Bottom
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 378)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Bottom"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(545, 0)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Left
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 30)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Left"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 348)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Right
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(545, 30)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Right"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 348)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraToolbarsManager1.Appearance = Appearance8
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance9
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance10
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        AddTool.InstanceProps.IsFirstInGroup = True
        ExportTool.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {EditTool, AddTool, DeleteTool, ExportTool, LabelTool1, RefreshTool})
        UltraToolbar1.Text = "tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance1
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        '
        'AddTool1
        '
        Appearance.Image = Global.Core.My.Resources.Resources._New
        AddTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance
        AddTool1.SharedPropsInternal.Caption = "Přidat"
        AddTool1.SharedPropsInternal.Tag = "<LS:367#>"
        '
        'EditTool1
        '
        Appearance2.Image = Global.Core.My.Resources.Resources.Edit
        EditTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        EditTool1.SharedPropsInternal.Caption = "Upravit"
        EditTool1.SharedPropsInternal.Tag = "<LS:368#>"
        '
        'DeleteTool1
        '
        Appearance3.Image = Global.Core.My.Resources.Resources.Delete
        DeleteTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        DeleteTool1.SharedPropsInternal.Caption = "Odstranit"
        DeleteTool1.SharedPropsInternal.Tag = "<LS:369#>"
        '
        'ExportTool1
        '
        Appearance4.Image = Global.Core.My.Resources.Resources.Save_Move_Up
        ExportTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ExportTool1.SharedPropsInternal.Caption = "Export"
        ExportTool1.SharedPropsInternal.Tag = "<LS:370#>"
        '
        'RefreshTool1
        '
        Appearance5.Image = Global.Core.My.Resources.Resources.Refresh_16
        RefreshTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        RefreshTool1.SharedPropsInternal.Caption = "Aktualizovat"
        RefreshTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        RefreshTool1.SharedPropsInternal.Tag = "<LS:371#>"
        '
        'PopupMenuTool1
        '
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        EditTool2.InstanceProps.IsFirstInGroup = True
        AddTool2.InstanceProps.IsFirstInGroup = True
        ExportTool2.InstanceProps.IsFirstInGroup = True
        RefreshTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {EditTool2, AddTool2, DeleteTool2, ExportTool2, RefreshTool2})
        '
        'LabelTool2
        '
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {AddTool1, EditTool1, DeleteTool1, ExportTool1, RefreshTool1, PopupMenuTool1, LabelTool2})
        '
        'ctlMeziskupiny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlMeziskupiny"
        Me.Size = New System.Drawing.Size(545, 378)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Public WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
