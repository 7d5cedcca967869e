<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMeziskupinySpojeni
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
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab_RedoTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Setting")
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim TabsPages_RefreshTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim LabelTool4 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Setting")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Popis")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Rabat")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar5 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tools")
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ctlMeziskupinySpojeni_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.lstItems = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ctlMeziskupinySpojeni_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlMeziskupinySpojeni_Fill_Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Top
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Top"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(531, 30)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Bottom
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 300)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Bottom"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(531, 0)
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
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 270)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlVazaneProdukty_Toolbars_Dock_Area_Right
        '
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(531, 30)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Name = "_ctlVazaneProdukty_Toolbars_Dock_Area_Right"
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 270)
        Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlMeziskupinySpojeni_Fill_Panel
        '
        '
        'ctlMeziskupinySpojeni_Fill_Panel.ClientArea
        '
        Me.ctlMeziskupinySpojeni_Fill_Panel.ClientArea.Controls.Add(Me.lstItems)
        Me.ctlMeziskupinySpojeni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlMeziskupinySpojeni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlMeziskupinySpojeni_Fill_Panel.Location = New System.Drawing.Point(0, 30)
        Me.ctlMeziskupinySpojeni_Fill_Panel.Name = "ctlMeziskupinySpojeni_Fill_Panel"
        Me.ctlMeziskupinySpojeni_Fill_Panel.Size = New System.Drawing.Size(531, 270)
        Me.ctlMeziskupinySpojeni_Fill_Panel.TabIndex = 8
        '
        'UltraToolbarsManager1
        '
        appearance7.BackColor = System.Drawing.Color.White
        appearance7.BackColor2 = System.Drawing.Color.WhiteSmoke
        appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraToolbarsManager1.Appearance = appearance7
        Me.UltraToolbarsManager1.DesignerFlags = 1
        appearance8.BackColor = System.Drawing.Color.White
        appearance8.BackColor2 = System.Drawing.Color.WhiteSmoke
        appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraToolbarsManager1.DockAreaAppearance = appearance8
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.WindowsVista
        UltraToolbar5.DockedColumn = 0
        UltraToolbar5.DockedRow = 0
        UltraToolbar5.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Tab_RedoTool, LabelTool3, ButtonTool1})
        UltraToolbar5.Text = "tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar5})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Appearance.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance2.Image = Global.Core.My.Resources.Resources.Refresh_16
        TabsPages_RefreshTool.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        TabsPages_RefreshTool.SharedPropsInternal.Caption = "Aktualizovat"
        TabsPages_RefreshTool.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        TabsPages_RefreshTool.SharedPropsInternal.Tag = "<LS:371#>"
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
        LabelTool4.SharedPropsInternal.Spring = True
        Appearance4.Image = Global.Core.My.Resources.Resources.Options_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool3.SharedPropsInternal.Caption = "Nastavení"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {TabsPages_RefreshTool, PopupMenuTool1, LabelTool4, ButtonTool3})
        '
        'lstItems
        '
        Me.lstItems.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.Location = New System.Drawing.Point(0, 0)
        Me.lstItems.MainColumn.Key = "Nazev"
        Me.lstItems.MainColumn.Text = "Název"
        Me.lstItems.MainColumn.Width = 100
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(531, 270)
        UltraListViewSubItemColumn1.Key = "Popis"
        UltraListViewSubItemColumn1.Text = "Popis"
        UltraListViewSubItemColumn1.Width = 300
        UltraListViewSubItemColumn2.Key = "Rabat"
        Appearance5.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn2.SubItemAppearance = Appearance5
        UltraListViewSubItemColumn2.Width = 80
        Me.lstItems.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2})
        Me.lstItems.TabIndex = 0
        Me.lstItems.Text = "UltraListView1"
        Me.lstItems.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstItems.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstItems.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        '
        'ctlMeziskupinySpojeni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlMeziskupinySpojeni_Fill_Panel)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlVazaneProdukty_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlMeziskupinySpojeni"
        Me.Size = New System.Drawing.Size(531, 300)
        Me.ctlMeziskupinySpojeni_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlMeziskupinySpojeni_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlMeziskupinySpojeni_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlVazaneProdukty_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lstItems As Infragistics.Win.UltraWinListView.UltraListView

End Class
