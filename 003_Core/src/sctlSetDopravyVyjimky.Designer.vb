<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetDopravyVyjimky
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
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Me.grd = New Core.IxleZaGrid()
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 28)
        Me.grd.Name = "grd"
        Me.grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.grd.Size = New System.Drawing.Size(589, 381)
        Me.grd.StyleSetName = "gridstyle1"
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        Me.grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.grd.ViewAddButton = False
        '
        '_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left
        '
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.Name = "_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left"
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 381)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left.UseAppStyling = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance2.Image = My.Resources.Resources._New
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool1.SharedPropsInternal.Caption = "Přidat"
        Appearance1.Image = My.Resources.Resources.Delete
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool2.SharedPropsInternal.Caption = "Odebrat"
        Appearance3.Image = My.Resources.Resources.Refresh_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool3.SharedPropsInternal.Caption = "Aktualizovat"
        PopupMenuTool1.SharedPropsInternal.Caption = "PopupMenuTool1"
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, PopupMenuTool1})
        Me.UltraToolbarsManager1.UseAppStyling = False
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right
        '
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(589, 28)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.Name = "_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right"
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 381)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right.UseAppStyling = False
        '
        '_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top
        '
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.Name = "_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top"
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(589, 28)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top.UseAppStyling = False
        '
        '_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom
        '
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 409)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.Name = "_sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom"
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(589, 0)
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom.UseAppStyling = False
        '
        'sctlSetDopravyVyjimky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlSetDopravyVyjimky"
        Me.Size = New System.Drawing.Size(589, 409)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _sctlSetDopravyVyjimky_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _sctlSetDopravyVyjimky_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _sctlSetDopravyVyjimky_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _sctlSetDopravyVyjimky_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
