<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvents
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ControlContainerTool4 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("cboDate")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblspring")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblspring")
        Dim ControlContainerTool6 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("cboDate")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("StateImage")
        Dim UltraDataColumn12 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("EventName")
        Dim UltraDataColumn13 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("EventDesc")
        Dim UltraDataColumn14 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PartnerName")
        Dim UltraDataColumn15 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("GroupName")
        Dim UltraDataColumn16 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DateFinish")
        Dim UltraDataColumn17 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DateStart")
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("EventName")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("EventDesc")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("PartnerName")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("GroupName")
        Dim UltraDataColumn6 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DateFinish")
        Dim UltraDataColumn7 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DateStart")
        Dim CalendarCombo2_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Band_0 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim ID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim StateImage As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateImage")
        Dim CellAppearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EventName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EventName")
        Dim CellAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EventDesc As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EventDesc")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PartnerName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PartnerName")
        Dim appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim GroupName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName")
        Dim appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateFinish As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateFinish")
        Dim DateStart As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateStart")
        Dim appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ViewMonth = New Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
        Me.ProjectCalendar = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.ProjectCalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ViewWeek = New Infragistics.Win.UltraWinSchedule.UltraWeekView
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ViewDays = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbView = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter
        Me.pnProjectList = New System.Windows.Forms.Panel
        Me.pnProjectList_Fill_Panel = New Infragistics.Win.Misc.UltraPanel
        Me.grdEvents = New Core.IxleZaGrid
        Me.UltraDataSource3 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.dtStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me._pnProjectList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._pnProjectList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pnProjectList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pnProjectList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraDataSource2 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.ViewMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ViewWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ViewDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.tbView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbView.SuspendLayout()
        Me.pnProjectList.SuspendLayout()
        Me.pnProjectList_Fill_Panel.ClientArea.SuspendLayout()
        Me.pnProjectList_Fill_Panel.SuspendLayout()
        CType(Me.grdEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.ViewMonth)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(482, 454)
        '
        'ViewMonth
        '
        Me.ViewMonth.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ViewMonth.CalendarInfo = Me.ProjectCalendar
        Me.ViewMonth.CalendarLook = Me.ProjectCalendarLook
        Me.ViewMonth.DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyleEnum.DropDown
        Me.ViewMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewMonth.Location = New System.Drawing.Point(0, 0)
        Me.ViewMonth.Name = "ViewMonth"
        Me.ViewMonth.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.[False]
        Me.ViewMonth.ShowEditorButtons = Infragistics.Win.UltraWinSchedule.ShowEditorButtons.ForSelected
        Me.ViewMonth.Size = New System.Drawing.Size(482, 454)
        Me.ViewMonth.TabIndex = 2
        Me.ViewMonth.TimeDisplayStyle = Infragistics.Win.UltraWinSchedule.TimeDisplayStyleEnum.Always
        Me.ViewMonth.WeekendDisplayStyle = Infragistics.Win.UltraWinSchedule.WeekendDisplayStyleEnum.FullDay
        '
        'ProjectCalendar
        '
        Me.ProjectCalendar.DataBindingsForAppointments.BindingContextControl = Me
        Me.ProjectCalendar.DataBindingsForOwners.BindingContextControl = Me
        Me.ProjectCalendar.SelectTypeActivity = Infragistics.Win.UltraWinSchedule.SelectType.Single
        Me.ProjectCalendar.SelectTypeDay = Infragistics.Win.UltraWinSchedule.SelectType.Single
        '
        'ProjectCalendarLook
        '
        Appearance21.BackColor = System.Drawing.Color.Orange
        Appearance21.BackColor2 = System.Drawing.Color.Gold
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ProjectCalendarLook.AppointmentAppearance = Appearance21
        Me.ProjectCalendarLook.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2007
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ViewWeek)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(482, 454)
        '
        'ViewWeek
        '
        Me.ViewWeek.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.ViewWeek.CalendarInfo = Me.ProjectCalendar
        Me.ViewWeek.CalendarLook = Me.ProjectCalendarLook
        Me.ViewWeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewWeek.Location = New System.Drawing.Point(0, 0)
        Me.ViewWeek.Name = "ViewWeek"
        Me.ViewWeek.Size = New System.Drawing.Size(482, 454)
        Me.ViewWeek.TabIndex = 0
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.ViewDays)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(482, 454)
        '
        'ViewDays
        '
        Me.ViewDays.CalendarInfo = Me.ProjectCalendar
        Me.ViewDays.CalendarLook = Me.ProjectCalendarLook
        Me.ViewDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewDays.Location = New System.Drawing.Point(0, 0)
        Me.ViewDays.Name = "ViewDays"
        Me.ViewDays.Size = New System.Drawing.Size(482, 454)
        Me.ViewDays.TabIndex = 1
        Me.ViewDays.Text = "UltraDayView1"
        Me.ViewDays.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.SixtyMinutes
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbView)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(451, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(494, 488)
        Me.Panel1.TabIndex = 3
        '
        'tbView
        '
        Me.tbView.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tbView.Controls.Add(Me.UltraTabPageControl1)
        Me.tbView.Controls.Add(Me.UltraTabPageControl2)
        Me.tbView.Controls.Add(Me.UltraTabPageControl3)
        Me.tbView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbView.Location = New System.Drawing.Point(4, 4)
        Me.tbView.Name = "tbView"
        Me.tbView.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tbView.Size = New System.Drawing.Size(486, 480)
        Me.tbView.TabIndex = 2
        UltraTab2.Key = "Month"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Měsíc"
        UltraTab1.Key = "Week"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Týden"
        UltraTab3.Key = "Day"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Den"
        Me.tbView.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(482, 454)
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraSplitter1.Location = New System.Drawing.Point(445, 0)
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 183
        Me.UltraSplitter1.Size = New System.Drawing.Size(6, 488)
        Me.UltraSplitter1.TabIndex = 17
        '
        'pnProjectList
        '
        Me.pnProjectList.Controls.Add(Me.pnProjectList_Fill_Panel)
        Me.pnProjectList.Controls.Add(Me._pnProjectList_Toolbars_Dock_Area_Left)
        Me.pnProjectList.Controls.Add(Me._pnProjectList_Toolbars_Dock_Area_Right)
        Me.pnProjectList.Controls.Add(Me._pnProjectList_Toolbars_Dock_Area_Top)
        Me.pnProjectList.Controls.Add(Me._pnProjectList_Toolbars_Dock_Area_Bottom)
        Me.pnProjectList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnProjectList.Location = New System.Drawing.Point(0, 0)
        Me.pnProjectList.Name = "pnProjectList"
        Me.pnProjectList.Size = New System.Drawing.Size(445, 488)
        Me.pnProjectList.TabIndex = 18
        '
        'pnProjectList_Fill_Panel
        '
        '
        'pnProjectList_Fill_Panel.ClientArea
        '
        Me.pnProjectList_Fill_Panel.ClientArea.Controls.Add(Me.grdEvents)
        Me.pnProjectList_Fill_Panel.ClientArea.Controls.Add(Me.dtStart)
        Me.pnProjectList_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnProjectList_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnProjectList_Fill_Panel.Location = New System.Drawing.Point(0, 43)
        Me.pnProjectList_Fill_Panel.Name = "pnProjectList_Fill_Panel"
        Me.pnProjectList_Fill_Panel.Size = New System.Drawing.Size(445, 445)
        Me.pnProjectList_Fill_Panel.TabIndex = 0
        '
        'grdEvents
        '
        Me.grdEvents.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grdEvents, "PopupMenuTool1")
        Me.grdEvents.DataSource = Me.UltraDataSource3
        Me.grdEvents.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Band_0.ColHeaderLines = 2
        ID.Header.VisiblePosition = 0
        ID.Hidden = True
        StateImage.AllowGroupBy = Infragistics.Win.DefaultableBoolean.[False]
        StateImage.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        StateImage.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.None
        CellAppearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        CellAppearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        StateImage.CellAppearance = CellAppearance21
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        StateImage.Header.Appearance = Appearance24
        StateImage.Header.Caption = ""
        StateImage.Header.Fixed = True
        StateImage.Header.VisiblePosition = 1
        StateImage.LockedWidth = True
        StateImage.RowLayoutColumnInfo.OriginX = 0
        StateImage.RowLayoutColumnInfo.OriginY = 0
        StateImage.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(41, 39)
        StateImage.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 38)
        StateImage.RowLayoutColumnInfo.SpanX = 2
        StateImage.RowLayoutColumnInfo.SpanY = 4
        EventName.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        CellAppearance1.FontData.BoldAsString = "True"
        CellAppearance1.TextVAlignAsString = "Middle"
        EventName.CellAppearance = CellAppearance1
        EventName.Header.Caption = "Událost"
        EventName.Header.VisiblePosition = 2
        EventName.RowLayoutColumnInfo.OriginX = 2
        EventName.RowLayoutColumnInfo.OriginY = 0
        EventName.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(139, 22)
        EventName.RowLayoutColumnInfo.SpanX = 1
        EventName.RowLayoutColumnInfo.SpanY = 1
        EventDesc.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.TextVAlignAsString = "Middle"
        EventDesc.CellAppearance = Appearance9
        EventDesc.Header.Caption = "Popis události"
        EventDesc.Header.VisiblePosition = 3
        EventDesc.RowLayoutColumnInfo.OriginX = 2
        EventDesc.RowLayoutColumnInfo.OriginY = 3
        EventDesc.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(299, 18)
        EventDesc.RowLayoutColumnInfo.SpanX = 2
        EventDesc.RowLayoutColumnInfo.SpanY = 2
        appearance25.TextVAlignAsString = "Middle"
        PartnerName.CellAppearance = appearance25
        PartnerName.Header.Caption = "Partner/projekt"
        PartnerName.Header.VisiblePosition = 4
        PartnerName.RowLayoutColumnInfo.OriginX = 3
        PartnerName.RowLayoutColumnInfo.OriginY = 0
        PartnerName.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(160, 22)
        PartnerName.RowLayoutColumnInfo.SpanX = 1
        PartnerName.RowLayoutColumnInfo.SpanY = 2
        appearance26.TextVAlignAsString = "Middle"
        GroupName.CellAppearance = appearance26
        GroupName.Header.Caption = "Skupina"
        GroupName.Header.VisiblePosition = 5
        GroupName.RowLayoutColumnInfo.OriginX = 4
        GroupName.RowLayoutColumnInfo.OriginY = 2
        GroupName.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(103, 20)
        GroupName.RowLayoutColumnInfo.SpanX = 1
        GroupName.RowLayoutColumnInfo.SpanY = 2
        DateFinish.Header.VisiblePosition = 6
        DateFinish.Hidden = True
        DateFinish.RowLayoutColumnInfo.OriginX = 3
        DateFinish.RowLayoutColumnInfo.OriginY = 0
        DateFinish.RowLayoutColumnInfo.SpanX = 2
        DateFinish.RowLayoutColumnInfo.SpanY = 2
        appearance27.ForeColor = System.Drawing.Color.Gray
        appearance27.TextHAlignAsString = "Center"
        appearance27.TextVAlignAsString = "Middle"
        DateStart.CellAppearance = appearance27
        DateStart.Format = "dd.MM.yyyy HH:mm"
        DateStart.Header.Caption = "Začátek"
        DateStart.Header.VisiblePosition = 7
        DateStart.RowLayoutColumnInfo.OriginX = 4
        DateStart.RowLayoutColumnInfo.OriginY = 0
        DateStart.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(103, 22)
        DateStart.RowLayoutColumnInfo.SpanX = 1
        DateStart.RowLayoutColumnInfo.SpanY = 2
        Band_0.Columns.AddRange(New Object() {ID, StateImage, EventName, EventDesc, PartnerName, GroupName, DateFinish, DateStart})
        Band_0.IndentationGroupByRow = 25
        Band_0.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.grdEvents.DisplayLayout.BandsSerializer.Add(Band_0)
        Me.grdEvents.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdEvents.DisplayLayout.MaxColScrollRegions = 1
        Me.grdEvents.DisplayLayout.MaxRowScrollRegions = 1
        Me.grdEvents.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdEvents.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.grdEvents.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.grdEvents.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        Me.grdEvents.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.grdEvents.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.grdEvents.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdEvents.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdEvents.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdEvents.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdEvents.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdEvents.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEvents.Location = New System.Drawing.Point(0, 0)
        Me.grdEvents.Name = "grdEvents"
        Me.grdEvents.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.grdEvents.Size = New System.Drawing.Size(445, 445)
        Me.grdEvents.StyleSetName = "gridstyle1"
        Me.grdEvents.TabIndex = 20
        Me.grdEvents.Text = "Komentáře"
        Me.grdEvents.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.grdEvents.ViewAddButton = False
        '
        'UltraDataSource3
        '
        UltraDataColumn16.DataType = GetType(Date)
        UltraDataColumn17.DataType = GetType(Date)
        Me.UltraDataSource3.Band.Columns.AddRange(New Object() {UltraDataColumn10, UltraDataColumn11, UltraDataColumn12, UltraDataColumn13, UltraDataColumn14, UltraDataColumn15, UltraDataColumn16, UltraDataColumn17})
        '
        'dtStart
        '
        Me.dtStart.DateButtons.Add(CalendarCombo2_DateButton1)
        Me.dtStart.Location = New System.Drawing.Point(148, 91)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.NonAutoSizeHeight = 21
        Me.dtStart.Size = New System.Drawing.Size(81, 21)
        Me.dtStart.TabIndex = 19
        Me.dtStart.Value = New Date(2011, 9, 18, 0, 0, 0, 0)
        '
        '_pnProjectList_Toolbars_Dock_Area_Left
        '
        Me._pnProjectList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._pnProjectList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Left.Name = "_pnProjectList_Toolbars_Dock_Area_Left"
        Me._pnProjectList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 445)
        Me._pnProjectList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.pnProjectList
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ControlContainerTool4.ControlName = "dtStart"
        ControlContainerTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ControlContainerTool4, LabelTool2, ButtonTool4})
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance1.Image = My.Resources.Resources.Document
        ButtonTool6.SharedPropsInternal.AppearancesLarge.Appearance = Appearance1
        Appearance2.Image = My.Resources.Resources.Document1
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedPropsInternal.Caption = "Přidat"
        ButtonTool6.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance3.Image = My.Resources.Resources.Edit1
        ButtonTool7.SharedPropsInternal.AppearancesLarge.Appearance = Appearance3
        Appearance4.Image = My.Resources.Resources.Edit2
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool7.SharedPropsInternal.Caption = "Upravit"
        ButtonTool7.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance5.Image = My.Resources.Resources.delete_32
        ButtonTool8.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5
        Appearance6.Image = My.Resources.Resources.close_16_a2
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool8.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool8.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance7.Image = My.Resources.Resources.Refresh_32
        ButtonTool9.SharedPropsInternal.AppearancesLarge.Appearance = Appearance7
        Appearance8.Image = My.Resources.Resources.Refresh_16
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool9.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool9.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        LabelTool3.SharedPropsInternal.Spring = True
        ControlContainerTool6.ControlName = "dtStart"
        ControlContainerTool6.SharedPropsInternal.Caption = "Datum od"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, LabelTool3, ControlContainerTool6})
        '
        '_pnProjectList_Toolbars_Dock_Area_Right
        '
        Me._pnProjectList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._pnProjectList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(445, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Right.Name = "_pnProjectList_Toolbars_Dock_Area_Right"
        Me._pnProjectList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 445)
        Me._pnProjectList_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_pnProjectList_Toolbars_Dock_Area_Top
        '
        Me._pnProjectList_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._pnProjectList_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._pnProjectList_Toolbars_Dock_Area_Top.Name = "_pnProjectList_Toolbars_Dock_Area_Top"
        Me._pnProjectList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(445, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_pnProjectList_Toolbars_Dock_Area_Bottom
        '
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 488)
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Name = "_pnProjectList_Toolbars_Dock_Area_Bottom"
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(445, 0)
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraDataSource2
        '
        UltraDataColumn6.DataType = GetType(Date)
        UltraDataColumn7.DataType = GetType(Date)
        Me.UltraDataSource2.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4, UltraDataColumn5, UltraDataColumn6, UltraDataColumn7})
        '
        'frmEvents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 488)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.pnProjectList)
        Me.Name = "frmEvents"
        Me.Text = "Kalendář událostí"
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.ViewMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.ViewWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.ViewDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.tbView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbView.ResumeLayout(False)
        Me.pnProjectList.ResumeLayout(False)
        Me.pnProjectList_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pnProjectList_Fill_Panel.ClientArea.PerformLayout()
        Me.pnProjectList_Fill_Panel.ResumeLayout(False)
        CType(Me.grdEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ViewWeek As Infragistics.Win.UltraWinSchedule.UltraWeekView
    Friend WithEvents ProjectCalendar As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbView As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ViewDays As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ViewMonth As Infragistics.Win.UltraWinSchedule.UltraMonthViewSingle
    Friend WithEvents ProjectCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents pnProjectList As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents pnProjectList_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents dtStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents grdEvents As Core.IxleZaGrid
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraDataSource2 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraDataSource3 As Infragistics.Win.UltraWinDataSource.UltraDataSource
End Class
