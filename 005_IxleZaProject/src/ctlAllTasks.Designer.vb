<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAllTasks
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlAllTasks))
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("clear")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance("clear")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ControlContainerTool3 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("GridVzhled")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ControlContainerTool5 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Hledání")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Label")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ComboBoxTool3 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AktualizovatCelkove")
        Dim ControlContainerTool4 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Priorita")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AutoSize")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ManualSize")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewFilterPanel")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ComboBoxTool4 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("cboView")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AktualizovatCelkove")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Hledání")
        Dim ControlContainerTool2 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("GridVzhled")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me._ctlTemplates_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.IxleZaGrid1 = New Core.IxleZaGrid()
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlTemplates_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ctlProjectCurrentTasks_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CtlVzhled1 = New Core.ctlVzhled()
        Me.txtHledani = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlProjectCurrentTasks_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtHledani, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_ctlTemplates_Toolbars_Dock_Area_Top
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Name = "_ctlTemplates_Toolbars_Dock_Area_Top"
        Me._ctlTemplates_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1027, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'IxleZaGrid1
        '
        Me.IxleZaGrid1.AddButtonText = "Nová položka"
        Me.IxleZaGrid1.ApprovingAutoCheck = False
        Me.IxleZaGrid1.ApprovingFieldDocument = ""
        Me.IxleZaGrid1.ApprovingFieldIndicator = ""
        Me.IxleZaGrid1.ApprovingVisibleFields = CType(resources.GetObject("IxleZaGrid1.ApprovingVisibleFields"), System.Collections.Generic.List(Of String))
        Me.IxleZaGrid1.CommandTimeout = 600000
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.IxleZaGrid1, "mnPopUp")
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
        Me.IxleZaGrid1.RowIndicatorCondition_Black = 55
        Me.IxleZaGrid1.RowIndicatorCondition_Blue = 0
        Me.IxleZaGrid1.RowIndicatorCondition_BlueDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_BlueLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Gray = 10
        Me.IxleZaGrid1.RowIndicatorCondition_GrayDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_GrayLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Green = -1
        Me.IxleZaGrid1.RowIndicatorCondition_GreenLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Red = -1
        Me.IxleZaGrid1.RowIndicatorCondition_RedCrimson = 5
        Me.IxleZaGrid1.RowIndicatorCondition_RedDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_RedLight = -1
        Me.IxleZaGrid1.RowIndicatorCondition_White = -1
        Me.IxleZaGrid1.RowIndicatorCondition_Yelow = 15
        Me.IxleZaGrid1.RowIndicatorCondition_YelowDark = -1
        Me.IxleZaGrid1.RowIndicatorCondition_YelowLight = -1
        Me.IxleZaGrid1.RowIndicatorEnabled = True
        Me.IxleZaGrid1.RowIndicatorFieldData = "IDType"
        Me.IxleZaGrid1.SetDataReadOnly = True
        Me.IxleZaGrid1.Size = New System.Drawing.Size(1027, 463)
        Me.IxleZaGrid1.StyleSetName = "gridstyle1"
        Me.IxleZaGrid1.TabIndex = 159
        Me.IxleZaGrid1.Text = "IxleZaGrid1"
        Me.IxleZaGrid1.ViewAddButton = False
        '
        '_ctlTemplates_Toolbars_Dock_Area_Bottom
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 507)
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Name = "_ctlTemplates_Toolbars_Dock_Area_Bottom"
        Me._ctlTemplates_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1027, 0)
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
        Me._ctlTemplates_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 463)
        Me._ctlTemplates_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlTemplates_Toolbars_Dock_Area_Right
        '
        Me._ctlTemplates_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlTemplates_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlTemplates_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1027, 44)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Name = "_ctlTemplates_Toolbars_Dock_Area_Right"
        Me._ctlTemplates_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 463)
        Me._ctlTemplates_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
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
        Me.ctlProjectCurrentTasks_Fill_Panel.Size = New System.Drawing.Size(1027, 463)
        Me.ctlProjectCurrentTasks_Fill_Panel.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CtlVzhled1)
        Me.Panel1.Controls.Add(Me.IxleZaGrid1)
        Me.Panel1.Controls.Add(Me.txtHledani)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1027, 463)
        Me.Panel1.TabIndex = 158
        '
        'CtlVzhled1
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.BackColor2 = System.Drawing.Color.Transparent
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance1.BorderColor = System.Drawing.Color.Transparent
        Appearance1.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance1.FontData.SizeInPoints = 8.0!
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Middle"
        Me.CtlVzhled1.Appearance = Appearance1
        Me.CtlVzhled1.BackColor = System.Drawing.Color.Transparent
        Me.CtlVzhled1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CtlVzhled1.Grid = Nothing
        Me.CtlVzhled1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.CtlVzhled1.HiddenColumns = ""
        Me.CtlVzhled1.Location = New System.Drawing.Point(182, 106)
        Me.CtlVzhled1.Name = "CtlVzhled1"
        Me.CtlVzhled1.Size = New System.Drawing.Size(75, 22)
        Me.CtlVzhled1.TabIndex = 160
        '
        'txtHledani
        '
        Appearance34.BorderColor = System.Drawing.Color.Gainsboro
        Me.txtHledani.Appearance = Appearance34
        Me.txtHledani.AutoSize = False
        Me.txtHledani.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BorderColor = System.Drawing.Color.White
        Appearance32.Image = Global.IxleZa.Project.My.Resources.Resources.ClearInputButton
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance32
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        EditorButton1.Key = "clear"
        EditorButton1.Visible = False
        Me.txtHledani.ButtonsRight.Add(EditorButton1)
        Me.txtHledani.Location = New System.Drawing.Point(569, 48)
        Me.txtHledani.Name = "txtHledani"
        Me.txtHledani.NullText = "Hledání..."
        Appearance3.ForeColor = System.Drawing.Color.DarkGray
        Appearance3.Image = Global.IxleZa.Project.My.Resources.Resources.serach_field_16c
        Me.txtHledani.NullTextAppearance = Appearance3
        Me.txtHledani.Size = New System.Drawing.Size(150, 36)
        Me.txtHledani.TabIndex = 158
        Me.txtHledani.UseAppStyling = False
        Me.txtHledani.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(68, 90)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(677, 126)
        ControlContainerTool3.ControlName = "CtlVzhled1"
        ControlContainerTool3.InstanceProps.Width = 75
        ButtonTool18.InstanceProps.IsFirstInGroup = True
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        ControlContainerTool5.ControlName = "txtHledani"
        ControlContainerTool5.InstanceProps.IsFirstInGroup = True
        ControlContainerTool5.InstanceProps.Width = 150
        ButtonTool16.InstanceProps.IsFirstInGroup = True
        ComboBoxTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ControlContainerTool3, ButtonTool18, ButtonTool19, ButtonTool17, ControlContainerTool5, ButtonTool16, ComboBoxTool1, LabelTool1, ButtonTool6})
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance41.Image = Global.IxleZa.Project.My.Resources.Resources.Edit1
        ButtonTool1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance41
        Appearance42.Image = Global.IxleZa.Project.My.Resources.Resources.Edit2
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance42
        ButtonTool1.SharedPropsInternal.Caption = "Upravit"
        ButtonTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F4
        Appearance6.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_32
        ButtonTool5.SharedPropsInternal.AppearancesLarge.Appearance = Appearance6
        Appearance37.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_16
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance37
        ButtonTool5.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        LabelTool2.SharedPropsInternal.Spring = True
        Appearance38.Image = Global.IxleZa.Project.My.Resources.Resources.Document
        ButtonTool13.SharedPropsInternal.AppearancesLarge.Appearance = Appearance38
        Appearance39.Image = Global.IxleZa.Project.My.Resources.Resources.Document1
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance39
        ButtonTool13.SharedPropsInternal.Caption = "Nový"
        ButtonTool13.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ButtonTool13.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F2
        Appearance40.Image = Global.IxleZa.Project.My.Resources.Resources.delete_32
        ButtonTool14.SharedPropsInternal.AppearancesLarge.Appearance = Appearance40
        Appearance4.Image = Global.IxleZa.Project.My.Resources.Resources.close_16_a
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool14.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool14.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ComboBoxTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool2, ButtonTool3, ButtonTool7, ComboBoxTool3, ButtonTool8, ButtonTool4})
        ControlContainerTool4.SharedPropsInternal.Caption = "Priorita (min)"
        ControlContainerTool4.SharedPropsInternal.Width = 182
        ButtonTool10.SharedPropsInternal.Caption = "AutoSize"
        Appearance2.Image = Global.IxleZa.Project.My.Resources.Resources.Window_Zoom_Out
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool15.SharedPropsInternal.Caption = "ManualSize"
        Appearance9.Image = Global.IxleZa.Project.My.Resources.Resources.Window_Right_Pane
        ButtonTool20.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool20.SharedPropsInternal.Caption = "Zobrazit/skrýt panel filtrů"
        ButtonTool20.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance10.Image = Global.IxleZa.Project.My.Resources.Resources.view
        ComboBoxTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ComboBoxTool4.SharedPropsInternal.Caption = "Zobrazit"
        ComboBoxTool4.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        ComboBoxTool4.ValueList = ValueList2
        Appearance12.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_32
        ButtonTool21.SharedPropsInternal.AppearancesLarge.Appearance = Appearance12
        Appearance46.Image = Global.IxleZa.Project.My.Resources.Resources.Refresh_16
        ButtonTool21.SharedPropsInternal.AppearancesSmall.Appearance = Appearance46
        ButtonTool21.SharedPropsInternal.Caption = "Aktualizovat (úplně)"
        ControlContainerTool1.ControlName = "txtHledani"
        ControlContainerTool1.SharedPropsInternal.Width = 150
        ControlContainerTool2.ControlName = "CtlVzhled1"
        ControlContainerTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        ControlContainerTool2.SharedPropsInternal.Width = 75
        Appearance33.Image = Global.IxleZa.Project.My.Resources.Resources.Export_32
        ButtonTool22.SharedPropsInternal.AppearancesLarge.Appearance = Appearance33
        Appearance7.Image = Global.IxleZa.Project.My.Resources.Resources.Save_Move_Up
        ButtonTool22.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool22.SharedPropsInternal.Caption = "Export"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool5, LabelTool2, ButtonTool13, ButtonTool14, PopupMenuTool1, ControlContainerTool4, ButtonTool10, ButtonTool15, ButtonTool20, ComboBoxTool4, ButtonTool21, ControlContainerTool1, ControlContainerTool2, ButtonTool22})
        '
        'ctlAllTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlProjectCurrentTasks_Fill_Panel)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._ctlTemplates_Toolbars_Dock_Area_Top)
        Me.Name = "ctlAllTasks"
        Me.Size = New System.Drawing.Size(1027, 507)
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlProjectCurrentTasks_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlProjectCurrentTasks_Fill_Panel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtHledani, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlProjectCurrentTasks_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlTemplates_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtHledani As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents IxleZaGrid1 As Core.IxleZaGrid
    Friend WithEvents CtlVzhled1 As Core.ctlVzhled

End Class
