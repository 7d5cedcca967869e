<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLastEvents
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
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("TaskGroup")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ProjectName")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("TaskStartedDate")
        Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("MaxDate")
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("DaysToFinishTerm")
        Dim UltraListViewSubItemColumn6 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Resources")
        Dim UltraListViewSubItemColumn7 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Priority")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn8 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID")
        Dim UltraListViewSubItemColumn9 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("TaskFinishedDate")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Priorita")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ComboBoxTool9 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AktualizovatCelkove")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboGroup")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Priorita")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AutoSize")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ManualSize")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewFilterPanel")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AktualizovatCelkove")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lstTasks = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.tbPriority = New Infragistics.Win.UltraWinEditors.UltraTrackBar()
        Me.ctlProjectCurrentTasks_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.lstTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlProjectCurrentTasks_Fill_Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstTasks
        '
        Me.lstTasks.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.lstTasks, "mnPopUp")
        Me.lstTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTasks.Location = New System.Drawing.Point(0, 0)
        Me.lstTasks.MainColumn.Key = "TaskName"
        Me.lstTasks.MainColumn.Text = "Úloha"
        Me.lstTasks.MainColumn.VisiblePositionInDetailsView = 1
        Me.lstTasks.Name = "lstTasks"
        Me.lstTasks.Size = New System.Drawing.Size(936, 439)
        UltraListViewSubItemColumn1.Key = "TaskGroup"
        UltraListViewSubItemColumn1.Text = "Skupina"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn2.Key = "ProjectName"
        UltraListViewSubItemColumn2.Text = "Partner (projekt)"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 4
        UltraListViewSubItemColumn3.DataType = GetType(Date)
        UltraListViewSubItemColumn3.Format = "dd.MM.yyyy (dddd)"
        UltraListViewSubItemColumn3.Key = "TaskStartedDate"
        UltraListViewSubItemColumn3.NullText = "Nezahájeno"
        UltraListViewSubItemColumn3.Text = "Zahájení"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 5
        UltraListViewSubItemColumn4.DataType = GetType(Date)
        UltraListViewSubItemColumn4.Format = "dd.MM.yyyy (dddd)"
        UltraListViewSubItemColumn4.Key = "MaxDate"
        UltraListViewSubItemColumn4.Text = "Termín"
        UltraListViewSubItemColumn4.VisiblePositionInDetailsView = 7
        UltraListViewSubItemColumn5.DataType = GetType(Integer)
        UltraListViewSubItemColumn5.Key = "DaysToFinishTerm"
        UltraListViewSubItemColumn5.Text = "Dny do termínu"
        UltraListViewSubItemColumn5.VisiblePositionInDetailsView = 8
        UltraListViewSubItemColumn6.Key = "Resources"
        UltraListViewSubItemColumn6.Text = "Přiděleno"
        UltraListViewSubItemColumn6.VisiblePositionInDetailsView = 9
        UltraListViewSubItemColumn7.Key = "Priority"
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        UltraListViewSubItemColumn7.SubItemAppearance = Appearance8
        UltraListViewSubItemColumn7.Text = "Prior."
        UltraListViewSubItemColumn7.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn7.Width = 40
        UltraListViewSubItemColumn8.Key = "ID"
        UltraListViewSubItemColumn8.Sorting = Infragistics.Win.UltraWinListView.Sorting.Descending
        UltraListViewSubItemColumn8.Text = "ID"
        UltraListViewSubItemColumn8.VisiblePositionInDetailsView = 0
        UltraListViewSubItemColumn8.Width = 70
        UltraListViewSubItemColumn9.DataType = GetType(Date)
        UltraListViewSubItemColumn9.Format = "dd.MM.yyyy (dddd)"
        UltraListViewSubItemColumn9.Key = "TaskFinishedDate"
        UltraListViewSubItemColumn9.NullText = "Nedokončeno"
        UltraListViewSubItemColumn9.Text = "Dokončení"
        UltraListViewSubItemColumn9.VisiblePositionInDetailsView = 6
        Me.lstTasks.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5, UltraListViewSubItemColumn6, UltraListViewSubItemColumn7, UltraListViewSubItemColumn8, UltraListViewSubItemColumn9})
        Me.lstTasks.TabIndex = 0
        Me.lstTasks.Text = "UltraListView1"
        Me.lstTasks.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.lstTasks.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstTasks.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        '
        'tbPriority
        '
        Me.tbPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.BackColor2 = System.Drawing.Color.Transparent
        Me.tbPriority.Appearance = Appearance18
        Me.tbPriority.AutoSize = False
        Me.tbPriority.BackColor = System.Drawing.Color.Transparent
        Me.tbPriority.BackColorInternal = System.Drawing.Color.Transparent
        Me.tbPriority.ButtonSettings.ButtonLocation = Infragistics.Win.UltraWinEditors.TrackBarButtonLocation.AtEnd
        Me.tbPriority.ButtonSettings.ButtonSpacing = 0
        Me.tbPriority.ButtonSettings.ShowIncrementButtons = Infragistics.Win.DefaultableBoolean.[True]
        Me.tbPriority.ButtonSettings.ShowMinMaxButtons = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPriority.LargeChange = 1
        Me.tbPriority.Location = New System.Drawing.Point(419, 62)
        Me.tbPriority.MaxValue = 100
        Me.tbPriority.MidpointSettings.Extent = 10
        Me.tbPriority.MidpointSettings.Location = Infragistics.Win.UltraWinEditors.TickmarkLocation.Near
        Me.tbPriority.MidpointSettings.Visible = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPriority.Name = "tbPriority"
        Me.tbPriority.Size = New System.Drawing.Size(133, 21)
        Me.tbPriority.TabIndex = 156
        Me.tbPriority.ViewStyle = Infragistics.Win.UltraWinEditors.TrackBarViewStyle.Normal
        '
        'ctlProjectCurrentTasks_Fill_Panel
        '
        '
        'ctlProjectCurrentTasks_Fill_Panel.ClientArea
        '
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.Controls.Add(Me.tbPriority)
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.Controls.Add(Me.lstTasks)
        Me.ctlProjectCurrentTasks_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlProjectCurrentTasks_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlProjectCurrentTasks_Fill_Panel.Location = New System.Drawing.Point(0, 44)
        Me.ctlProjectCurrentTasks_Fill_Panel.Name = "ctlProjectCurrentTasks_Fill_Panel"
        Me.ctlProjectCurrentTasks_Fill_Panel.Size = New System.Drawing.Size(936, 439)
        Me.ctlProjectCurrentTasks_Fill_Panel.TabIndex = 14
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        ControlContainerTool2.ControlName = "tbPriority"
        ControlContainerTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool14, ControlContainerTool2, LabelTool1, ButtonTool15})
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance11.Image = My.Resources.Resources.Edit1
        ButtonTool2.SharedPropsInternal.AppearancesLarge.Appearance = Appearance11
        Appearance5.Image = My.Resources.Resources.Edit2
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool2.SharedPropsInternal.Caption = "Upravit"
        ButtonTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool2.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        Appearance12.Image = My.Resources.Resources.Refresh_32
        ButtonTool3.SharedPropsInternal.AppearancesLarge.Appearance = Appearance12
        Appearance7.Image = My.Resources.Resources.Refresh_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool3.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool3.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        LabelTool2.SharedPropsInternal.Spring = True
        Appearance2.Image = My.Resources.Resources.Document
        ButtonTool1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance2
        Appearance3.Image = My.Resources.Resources.Document1
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool1.SharedPropsInternal.Caption = "Nový"
        ButtonTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        Appearance14.Image = My.Resources.Resources.delete_32
        ButtonTool4.SharedPropsInternal.AppearancesLarge.Appearance = Appearance14
        Appearance13.Image = My.Resources.Resources.close_16_a
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool4.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool4.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        ComboBoxTool9.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ComboBoxTool9, ButtonTool12, ButtonTool13})
        ComboBoxTool1.SharedPropsInternal.Caption = "Seskupit"
        ComboBoxTool1.SharedPropsInternal.Width = 170
        ComboBoxTool1.ValueList = ValueList1
        ControlContainerTool1.ControlName = "tbPriority"
        ControlContainerTool1.SharedPropsInternal.Caption = "Rozsah zobrazení"
        ButtonTool10.SharedPropsInternal.Caption = "AutoSize"
        Appearance16.Image = My.Resources.Resources.Window_Zoom_Out
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance16
        ButtonTool11.SharedPropsInternal.Caption = "ManualSize"
        Appearance17.Image = My.Resources.Resources.Window_Right_Pane
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool5.SharedPropsInternal.Caption = "Zobrazit/skrýt panel filtrů"
        ButtonTool5.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ComboBoxTool2.SharedPropsInternal.Caption = "Zobrazit"
        ComboBoxTool2.ValueList = ValueList2
        Appearance9.Image = My.Resources.Resources.Refresh_32
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance9
        Appearance10.Image = My.Resources.Resources.Refresh_16
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool6.SharedPropsInternal.Caption = "Aktualizovat (úplně)"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, LabelTool2, ButtonTool1, ButtonTool4, PopupMenuTool1, ComboBoxTool1, ControlContainerTool1, ButtonTool10, ButtonTool11, ButtonTool5, ComboBoxTool2, ButtonTool6})
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(936, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 483)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(936, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Left
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Name = "_ctlTemplates_Toolbars_Dock_Area_Left"
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 439)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(936, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 439)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlLastEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlProjectCurrentTasks_Fill_Panel)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlLastEvents"
        Me.Size = New System.Drawing.Size(936, 483)
        CType(Me.lstTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlProjectCurrentTasks_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents lstTasks As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlProjectCurrentTasks_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents tbPriority As Infragistics.Win.UltraWinEditors.UltraTrackBar
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
