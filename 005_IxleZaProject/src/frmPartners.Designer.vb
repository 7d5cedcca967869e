<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartners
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
        Dim UltraListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Country")
        Dim UltraListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("BussinesContact")
        Dim UltraListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("TechnicalContact")
        Dim UltraListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("AdministrativeContact")
        Dim UltraListViewSubItemColumn5 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Adress")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn6 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID")
        Dim UltraListViewSubItemColumn7 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("HasAttachement")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn8 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("HasTask")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraListViewSubItemColumn9 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("HasEvent")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Hledání")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AutoSize")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ManualSize")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewFilterPanel")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ComboBoxTool3 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Merge")
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Hledání")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("clear")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("clear")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lstPartners = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.pnRefreshIndicator = New Infragistics.Win.Misc.UltraPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtHledani = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ctlProjectCurrentTasks_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        CType(Me.lstPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnRefreshIndicator.ClientArea.SuspendLayout()
        Me.pnRefreshIndicator.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.txtHledani, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlProjectCurrentTasks_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstPartners
        '
        Me.lstPartners.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.lstPartners, "mnPopUp")
        Me.lstPartners.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPartners.ItemSettings.DefaultImage = My.Resources.Resources.Business_Man_Blue1
        Me.lstPartners.Location = New System.Drawing.Point(0, 0)
        Appearance1.FontData.BoldAsString = "True"
        Me.lstPartners.MainColumn.ItemAppearance = Appearance1
        Me.lstPartners.MainColumn.Key = "Name"
        Me.lstPartners.MainColumn.Text = "Název partnera"
        Me.lstPartners.MainColumn.VisiblePositionInDetailsView = 1
        Me.lstPartners.Name = "lstPartners"
        Me.lstPartners.Size = New System.Drawing.Size(952, 431)
        UltraListViewSubItemColumn1.Key = "Country"
        UltraListViewSubItemColumn1.Text = "Stát"
        UltraListViewSubItemColumn1.VisiblePositionInDetailsView = 6
        UltraListViewSubItemColumn2.Key = "BussinesContact"
        UltraListViewSubItemColumn2.Text = "Kontakt - obchodní"
        UltraListViewSubItemColumn2.VisiblePositionInDetailsView = 7
        UltraListViewSubItemColumn2.Width = 120
        UltraListViewSubItemColumn3.DataType = GetType(String)
        UltraListViewSubItemColumn3.Key = "TechnicalContact"
        UltraListViewSubItemColumn3.Text = "Kontakt - technický"
        UltraListViewSubItemColumn3.VisiblePositionInDetailsView = 8
        UltraListViewSubItemColumn3.Width = 120
        UltraListViewSubItemColumn4.DataType = GetType(String)
        UltraListViewSubItemColumn4.Key = "AdministrativeContact"
        UltraListViewSubItemColumn4.Text = "Kontakt - administrativní"
        UltraListViewSubItemColumn4.VisiblePositionInDetailsView = 9
        UltraListViewSubItemColumn4.Width = 120
        UltraListViewSubItemColumn5.Key = "Adress"
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Middle"
        UltraListViewSubItemColumn5.SubItemAppearance = Appearance2
        UltraListViewSubItemColumn5.Text = "Adresa"
        UltraListViewSubItemColumn5.VisiblePositionInDetailsView = 5
        UltraListViewSubItemColumn5.Width = 110
        UltraListViewSubItemColumn6.Key = "ID"
        UltraListViewSubItemColumn6.Sorting = Infragistics.Win.UltraWinListView.Sorting.Descending
        UltraListViewSubItemColumn6.Text = "ID"
        UltraListViewSubItemColumn6.VisiblePositionInDetailsView = 0
        UltraListViewSubItemColumn6.Width = 60
        Appearance3.Image = My.Resources.Resources.attachment_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraListViewSubItemColumn7.HeaderAppearance = Appearance3
        UltraListViewSubItemColumn7.Key = "HasAttachement"
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        UltraListViewSubItemColumn7.SubItemAppearance = Appearance4
        UltraListViewSubItemColumn7.Text = " "
        UltraListViewSubItemColumn7.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn7.Width = 25
        Appearance5.Image = My.Resources.Resources.task_16
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraListViewSubItemColumn8.HeaderAppearance = Appearance5
        UltraListViewSubItemColumn8.Key = "HasTask"
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        UltraListViewSubItemColumn8.SubItemAppearance = Appearance6
        UltraListViewSubItemColumn8.Text = " "
        UltraListViewSubItemColumn8.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn8.Width = 25
        Appearance7.Image = My.Resources.Resources.schedule_12
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraListViewSubItemColumn9.HeaderAppearance = Appearance7
        UltraListViewSubItemColumn9.Key = "HasEvent"
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        UltraListViewSubItemColumn9.SubItemAppearance = Appearance8
        UltraListViewSubItemColumn9.Text = " "
        UltraListViewSubItemColumn9.VisiblePositionInDetailsView = 4
        UltraListViewSubItemColumn9.Width = 25
        Me.lstPartners.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn1, UltraListViewSubItemColumn2, UltraListViewSubItemColumn3, UltraListViewSubItemColumn4, UltraListViewSubItemColumn5, UltraListViewSubItemColumn6, UltraListViewSubItemColumn7, UltraListViewSubItemColumn8, UltraListViewSubItemColumn9})
        Me.lstPartners.TabIndex = 0
        Me.lstPartners.Text = "UltraListView1"
        Me.lstPartners.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.lstPartners.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstPartners.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.lstPartners.ViewSettingsDetails.FullRowSelect = True
        '
        'UltraLabel1
        '
        Appearance9.TextHAlignAsString = "Center"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(69, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(218, 65)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Probíhá aktualizace obsahu složky..."
        '
        'pnRefreshIndicator
        '
        Me.pnRefreshIndicator.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.pnRefreshIndicator.Appearance = Appearance10
        Me.pnRefreshIndicator.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        '
        'pnRefreshIndicator.ClientArea
        '
        Me.pnRefreshIndicator.ClientArea.Controls.Add(Me.UltraLabel1)
        Me.pnRefreshIndicator.ClientArea.Controls.Add(Me.PictureBox1)
        Me.pnRefreshIndicator.Location = New System.Drawing.Point(331, 181)
        Me.pnRefreshIndicator.Name = "pnRefreshIndicator"
        Me.pnRefreshIndicator.Size = New System.Drawing.Size(291, 69)
        Me.pnRefreshIndicator.TabIndex = 157
        Me.pnRefreshIndicator.UseAppStyling = False
        Me.pnRefreshIndicator.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = My.Resources.Resources.load_indicator_orange
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(952, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ComboBoxTool1.InstanceProps.IsFirstInGroup = True
        ControlContainerTool1.ControlName = "txtHledani"
        ControlContainerTool1.InstanceProps.Width = 150
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ComboBoxTool1, ControlContainerTool1, LabelTool1, ButtonTool4})
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.NoGlyph
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance11.Image = My.Resources.Resources.Edit1
        ButtonTool5.SharedPropsInternal.AppearancesLarge.Appearance = Appearance11
        Appearance12.Image = My.Resources.Resources.Edit2
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool5.SharedPropsInternal.Caption = "Upravit"
        ButtonTool5.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        Appearance13.Image = My.Resources.Resources.Refresh_32
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance13
        Appearance14.Image = My.Resources.Resources.Refresh_16
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        ButtonTool6.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        LabelTool2.SharedPropsInternal.Spring = True
        Appearance15.Image = My.Resources.Resources.Document
        ButtonTool7.SharedPropsInternal.AppearancesLarge.Appearance = Appearance15
        Appearance16.Image = My.Resources.Resources.Document1
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance16
        ButtonTool7.SharedPropsInternal.Caption = "Nový"
        ButtonTool7.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        Appearance17.Image = My.Resources.Resources.delete_32
        ButtonTool8.SharedPropsInternal.AppearancesLarge.Appearance = Appearance17
        Appearance18.Image = My.Resources.Resources.close_16_a
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance18
        ButtonTool8.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool8.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ComboBoxTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ComboBoxTool2, ButtonTool13})
        ButtonTool14.SharedPropsInternal.Caption = "AutoSize"
        Appearance19.Image = My.Resources.Resources.Window_Zoom_Out
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool15.SharedPropsInternal.Caption = "ManualSize"
        Appearance20.Image = My.Resources.Resources.Window_Right_Pane
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance20
        ButtonTool16.SharedPropsInternal.Caption = "Zobrazit/skrýt panel filtrů"
        ButtonTool16.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ComboBoxTool3.SharedPropsInternal.Caption = "Zobrazit"
        ComboBoxTool3.SharedPropsInternal.Visible = False
        ComboBoxTool3.ValueList = ValueList1
        ButtonTool17.SharedPropsInternal.Caption = "Sloučit označené karty"
        ControlContainerTool2.ControlName = "txtHledani"
        ControlContainerTool2.SharedPropsInternal.Width = 150
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, LabelTool2, ButtonTool7, ButtonTool8, PopupMenuTool1, ButtonTool14, ButtonTool15, ButtonTool16, ComboBoxTool3, ButtonTool17, ControlContainerTool2})
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 475)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(952, 0)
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
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 431)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(952, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 431)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtHledani)
        Me.Panel1.Controls.Add(Me.pnRefreshIndicator)
        Me.Panel1.Controls.Add(Me.lstPartners)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(952, 431)
        Me.Panel1.TabIndex = 158
        '
        'txtHledani
        '
        Appearance21.BorderColor = System.Drawing.Color.Gainsboro
        Me.txtHledani.Appearance = Appearance21
        Me.txtHledani.AutoSize = False
        Me.txtHledani.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.White
        Appearance22.Image = My.Resources.Resources.ClearInputButton
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance22
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton1.Key = "clear"
        EditorButton1.Visible = False
        Me.txtHledani.ButtonsRight.Add(EditorButton1)
        Me.txtHledani.Location = New System.Drawing.Point(401, 195)
        Me.txtHledani.Name = "txtHledani"
        Me.txtHledani.NullText = "Hledání..."
        Appearance23.ForeColor = System.Drawing.Color.DarkGray
        Appearance23.Image = My.Resources.Resources.serach_field_16c
        Me.txtHledani.NullTextAppearance = Appearance23
        Me.txtHledani.Size = New System.Drawing.Size(150, 36)
        Me.txtHledani.TabIndex = 159
        Me.txtHledani.UseAppStyling = False
        Me.txtHledani.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ctlProjectCurrentTasks_Fill_Panel
        '
        '
        'ctlProjectCurrentTasks_Fill_Panel.ClientArea
        '
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.Controls.Add(Me.Panel1)
        Me.ctlProjectCurrentTasks_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlProjectCurrentTasks_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlProjectCurrentTasks_Fill_Panel.Location = New System.Drawing.Point(0, 44)
        Me.ctlProjectCurrentTasks_Fill_Panel.Name = "ctlProjectCurrentTasks_Fill_Panel"
        Me.ctlProjectCurrentTasks_Fill_Panel.Size = New System.Drawing.Size(952, 431)
        Me.ctlProjectCurrentTasks_Fill_Panel.TabIndex = 14
        '
        'frmPartners
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 475)
        Me.Controls.Add(Me.ctlProjectCurrentTasks_Fill_Panel)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmPartners"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partneři - seznam"
        CType(Me.lstPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnRefreshIndicator.ClientArea.ResumeLayout(False)
        Me.pnRefreshIndicator.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtHledani, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlProjectCurrentTasks_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPartners As Infragistics.Win.UltraWinListView.UltraListView

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlProjectCurrentTasks_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnRefreshIndicator As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents txtHledani As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
