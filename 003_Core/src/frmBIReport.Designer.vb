<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBIReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Hodnota")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Plneni")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Mena")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Plan")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("PlneniPG")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBIReport))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pgPlan = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.lstReport = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.IxleZaGrid1 = New Core.IxleZaGrid()
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.frmBIReport_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        CType(Me.lstReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel1_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel1_Fill_Panel.SuspendLayout()
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmBIReport_Fill_Panel.ClientArea.SuspendLayout()
        Me.frmBIReport_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgPlan
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pgPlan.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance2.BackColor2 = System.Drawing.Color.RoyalBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pgPlan.FillAppearance = Appearance2
        Me.pgPlan.Location = New System.Drawing.Point(445, 170)
        Me.pgPlan.Name = "pgPlan"
        Me.pgPlan.Size = New System.Drawing.Size(160, 23)
        Me.pgPlan.TabIndex = 1
        Me.pgPlan.Text = "[Formatted]"
        Me.pgPlan.TextVisible = False
        Me.pgPlan.UseAppStyling = False
        Me.pgPlan.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.pgPlan.Value = 70
        Me.pgPlan.Visible = False
        '
        'lstReport
        '
        Me.lstReport.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstReport.Location = New System.Drawing.Point(0, 0)
        Me.lstReport.MainColumn.Text = "Položka"
        Me.lstReport.MainColumn.VisiblePositionInDetailsView = 0
        Me.lstReport.Name = "lstReport"
        Me.lstReport.Size = New System.Drawing.Size(856, 434)
        UltraListViewSubItemColumn1.DataType = GetType(Decimal)
        Appearance15.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn1.HeaderAppearance = Appearance15
        UltraListViewSubItemColumn1.Key = "Hodnota"
        UltraListViewSubItemColumn1.Sorting = Infragistics.Win.UltraWinListView.Sorting.Ascending
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.SizeInPoints = 14.0!
        Appearance9.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn1.SubItemAppearance = Appearance9
        UltraListViewSubItemColumn1.Text = "Aktuálně"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn2.DataType = GetType(Decimal)
        UltraListViewSubItemColumn2.Format = "#0.00"
        Appearance10.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn2.HeaderAppearance = Appearance10
        UltraListViewSubItemColumn2.Key = "Plneni"
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 14.0!
        Appearance3.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn2.SubItemAppearance = Appearance3
        UltraListViewSubItemColumn2.Text = "Plnění"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 4
        UltraListViewSubItemColumn2.Width = 50
        UltraListViewSubItemColumn3.Key = "Mena"
        UltraListViewSubItemColumn3.NullText = "CZK"
        Appearance4.ForeColor = System.Drawing.Color.Gray
        UltraListViewSubItemColumn3.SubItemAppearance = Appearance4
        UltraListViewSubItemColumn3.Text = "Měna"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn3.Width = 40
        Appearance14.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn4.HeaderAppearance = Appearance14
        UltraListViewSubItemColumn4.Key = "Plan"
        Appearance5.TextHAlignAsString = "Right"
        UltraListViewSubItemColumn4.SubItemAppearance = Appearance5
        UltraListViewSubItemColumn4.Text = "Plán"
        UltraListViewSubItemColumn4.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn5.DataType = GetType(Decimal)
        UltraListViewSubItemColumn5.EditorComponent = Me.pgPlan
        UltraListViewSubItemColumn5.Key = "PlneniPG"
        UltraListViewSubItemColumn5.Text = " "
        Me.lstReport.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5})
        Me.lstReport.TabIndex = 0
        Me.lstReport.Text = "UltraListView1"
        Me.lstReport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstReport.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstReport.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstReport.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(856, 459)
        Me.Panel1.TabIndex = 2
        '
        'Panel1_Fill_Panel
        '
        '
        'Panel1_Fill_Panel.ClientArea
        '
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.IxleZaGrid1)
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.pgPlan)
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.lstReport)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 25)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(856, 434)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'IxleZaGrid1
        '
        Me.IxleZaGrid1.AddButtonText = "Nová položka"
        Me.IxleZaGrid1.ApprovingAutoCheck = False
        Me.IxleZaGrid1.ApprovingFieldDocument = ""
        Me.IxleZaGrid1.ApprovingFieldIndicator = ""
        Me.IxleZaGrid1.ApprovingVisibleFields = CType(resources.GetObject("IxleZaGrid1.ApprovingVisibleFields"), System.Collections.Generic.List(Of String))
        Me.IxleZaGrid1.CommandTimeout = 600000
        Me.IxleZaGrid1.DisplayLayout.Override.CellPadding = 1
        Me.IxleZaGrid1.DisplayLayout.Override.CellSpacing = 0
        Me.IxleZaGrid1.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.IxleZaGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IxleZaGrid1.HoldSelection = True
        Me.IxleZaGrid1.iAdapter1 = Nothing
        Me.IxleZaGrid1.iAdapter2 = Nothing
        Me.IxleZaGrid1.iChildColumn = ""
        Me.IxleZaGrid1.iDataSet = Nothing
        Me.IxleZaGrid1.iParentColumn = ""
        Me.IxleZaGrid1.iQryLevel1 = ""
        Me.IxleZaGrid1.iQryLevel2 = ""
        Me.IxleZaGrid1.IsSuspended = False
        Me.IxleZaGrid1.Location = New System.Drawing.Point(0, 0)
        Me.IxleZaGrid1.Name = "IxleZaGrid1"
        Me.IxleZaGrid1.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.IxleZaGrid1.ProgressIndicator = Core.IxleZaGrid.ProgressIndicatorType._Default
        Me.IxleZaGrid1.RowIndicatorCondition_Black = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Blue = -1
        Me.IxleZaGrid1.RowIndicatorCondition_BlueDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_BlueLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Gray = -1
        Me.IxleZaGrid1.RowIndicatorCondition_GrayDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_GrayLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Green = -1
        Me.IxleZaGrid1.RowIndicatorCondition_GreenLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Red = -1
        Me.IxleZaGrid1.RowIndicatorCondition_RedCrimson = -1
        Me.IxleZaGrid1.RowIndicatorCondition_RedDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_RedLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_White = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Yelow = -1
        Me.IxleZaGrid1.RowIndicatorCondition_YelowDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_YelowLight = -1
        Me.IxleZaGrid1.RowIndicatorEnabled = False
        Me.IxleZaGrid1.RowIndicatorFieldData = ""
        Me.IxleZaGrid1.SetDataReadOnly = True
        Me.IxleZaGrid1.Size = New System.Drawing.Size(856, 434)
        Me.IxleZaGrid1.StyleSetName = "gridstyle1"
        Me.IxleZaGrid1.TabIndex = 2
        Me.IxleZaGrid1.Text = "IxleZaGrid1"
        Me.IxleZaGrid1.ViewAddButton = False
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 434)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, LabelTool2, ButtonTool4})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        ButtonTool1.SharedPropsInternal.Caption = "ButtonTool1"
        Appearance6.Image = My.Resources.Resources.Refresh_16
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool2.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        LabelTool1.SharedPropsInternal.Spring = True
        Appearance7.Image = My.Resources.Resources.Save_Move_Up
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool5.SharedPropsInternal.Caption = "Export"
        ButtonTool5.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, LabelTool1, ButtonTool5})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(856, 25)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 434)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 459)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(856, 0)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(856, 25)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmBIReport_Fill_Panel
        '
        '
        'frmBIReport_Fill_Panel.ClientArea
        '
        Me.frmBIReport_Fill_Panel.ClientArea.Controls.Add(Me.Panel1)
        Me.frmBIReport_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmBIReport_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmBIReport_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmBIReport_Fill_Panel.Name = "frmBIReport_Fill_Panel"
        Me.frmBIReport_Fill_Panel.Size = New System.Drawing.Size(856, 459)
        Me.frmBIReport_Fill_Panel.TabIndex = 0
        '
        'frmBIReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 459)
        Me.Controls.Add(Me.frmBIReport_Fill_Panel)
        Me.Name = "frmBIReport"
        Me.Text = "BI report"
        CType(Me.lstReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ResumeLayout(False)
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmBIReport_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.frmBIReport_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstReport As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents frmBIReport_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pgPlan As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents IxleZaGrid1 As Core.IxleZaGrid
End Class
