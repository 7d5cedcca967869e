<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlViewExRate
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
        Dim ListViewItem1 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("EUR", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("25.0000", Nothing)}, Nothing)
        Dim ListViewItem2 As Infragistics.Win.UltraWinListView.UltraListViewItem = New Infragistics.Win.UltraWinListView.UltraListViewItem("PLN", New Infragistics.Win.UltraWinListView.UltraListViewSubItem() {New Infragistics.Win.UltraWinListView.UltraListViewSubItem("6.9000", Nothing)}, Nothing)
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Kurz")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Me.lstKurzy = New Infragistics.Win.UltraWinListView.UltraListView
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._ctlViewExRate_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlViewExRate_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlViewExRate_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.lstKurzy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstKurzy
        '
        Me.lstKurzy.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstKurzy.Dock = System.Windows.Forms.DockStyle.Fill
        ListViewItem1.Key = "1"
        ListViewItem2.Key = "2"
        Me.lstKurzy.Items.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewItem() {ListViewItem1, ListViewItem2})
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.SizeInPoints = 15.0!
        Me.lstKurzy.ItemSettings.Appearance = Appearance8
        Me.lstKurzy.Location = New System.Drawing.Point(0, 50)
        Me.lstKurzy.MainColumn.Text = "Měna"
        Me.lstKurzy.Name = "lstKurzy"
        Me.lstKurzy.Size = New System.Drawing.Size(441, 223)
        ListViewSubItemColumn4.Key = "Kurz"
        Appearance23.TextHAlignAsString = "Right"
        ListViewSubItemColumn4.SubItemAppearance = Appearance23
        ListViewSubItemColumn4.Text = "Kurz"
        Me.lstKurzy.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {ListViewSubItemColumn4})
        Me.lstKurzy.TabIndex = 240
        Me.lstKurzy.Text = "UltraListView1"
        Me.lstKurzy.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstKurzy.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstKurzy.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {LabelTool1, ButtonTool2})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.NotPresent
        Appearance1.Image = My.Resources.Resources.Refresh_16
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool1.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, LabelTool2})
        '
        '_ctlViewExRate_Toolbars_Dock_Area_Left
        '
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.Name = "_ctlViewExRate_Toolbars_Dock_Area_Left"
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 223)
        Me._ctlViewExRate_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlViewExRate_Toolbars_Dock_Area_Right
        '
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(441, 50)
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.Name = "_ctlViewExRate_Toolbars_Dock_Area_Right"
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 223)
        Me._ctlViewExRate_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlViewExRate_Toolbars_Dock_Area_Top
        '
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.Name = "_ctlViewExRate_Toolbars_Dock_Area_Top"
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(441, 50)
        Me._ctlViewExRate_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlViewExRate_Toolbars_Dock_Area_Bottom
        '
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 273)
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.Name = "_ctlViewExRate_Toolbars_Dock_Area_Bottom"
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(441, 0)
        Me._ctlViewExRate_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlViewExRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstKurzy)
        Me.Controls.Add(Me._ctlViewExRate_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlViewExRate_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlViewExRate_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlViewExRate_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlViewExRate"
        Me.Size = New System.Drawing.Size(441, 273)
        CType(Me.lstKurzy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstKurzy As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlViewExRate_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlViewExRate_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlViewExRate_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlViewExRate_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
