Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlOdpisoveSkupiny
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
        Dim UltraToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim _Add As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim _Edit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim _Delete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim _OK As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OK")
        Dim _New As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Edit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Delete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Refresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim _Add1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim _Edit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim _Delete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim _Refresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim _OK1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OK")
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Me.grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(647, 370)
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        '
        '_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left
        '
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.Name = "_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left"
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 370)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbar.DockedColumn = 0
        UltraToolbar.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar.DockedRow = 0
        _Edit.InstanceProps.IsFirstInGroup = True
        LabelTool1.InstanceProps.Width = 25
        UltraToolbar.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_Add, _Edit, _Delete, LabelTool1, _OK})
        UltraToolbar.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar})
        '
        'Add
        '
        Appearance1.Image = Global.Core.My.Resources.Resources._New
        _New.SharedProps.AppearancesSmall.Appearance = Appearance1
        _New.SharedProps.Caption = "Nová"
        '
        'Edit
        '
        Appearance2.Image = Global.Core.My.Resources.Resources.Edit
        Edit.SharedProps.AppearancesSmall.Appearance = Appearance2
        Edit.SharedProps.Caption = "Upravit"
        '
        'Delete
        '
        Appearance3.Image = Global.Core.My.Resources.Resources.Delete
        Delete.SharedProps.AppearancesSmall.Appearance = Appearance3
        Delete.SharedProps.Caption = "Odstanit"
        '
        'Refresh
        '
        Appearance4.Image = Global.Core.My.Resources.Resources.RefreshB_16
        Refresh.SharedProps.AppearancesSmall.Appearance = Appearance4
        Refresh.SharedProps.Caption = "Aktualizovat"
        '
        'PopupMenuTool1
        '
        PopupMenuTool1.SharedProps.Caption = "PopupMenuTool1"
        _Edit1.InstanceProps.IsFirstInGroup = True
        _Refresh1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_Add1, _Edit1, _Delete1, _Refresh1})
        '
        'OK
        '
        Appearance.Image = Global.Core.My.Resources.Resources.OKBlue_16
        _OK1.SharedProps.AppearancesSmall.Appearance = Appearance
        _OK1.SharedProps.Caption = "OK"
        LabelTool2.SharedProps.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {_New, Edit, Delete, Refresh, PopupMenuTool1, _OK1, LabelTool2})
        '
        '_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right
        '
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(647, 0)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.Name = "_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right"
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 370)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top
        '
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.Name = "_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top"
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(647, 0)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom
        '
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 370)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Name = "_SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom"
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(647, 25)
        Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'sctlOdpisoveSkupiny
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlOdpisoveSkupiny"
        Me.Size = New System.Drawing.Size(647, 395)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _SeznamOdpisoveSkupiny_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
End Namespace
