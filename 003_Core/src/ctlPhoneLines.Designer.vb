<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPhoneLines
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mn_PopUp")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SetZakaznik")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LabelTool1")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Band1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim ID2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ID_Stav As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Stav")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ID_Kontakt As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Kontakt")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ID_Uzivatel As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID_Uzivatel")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Info As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Info")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Linka As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Linka")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Uzivatel As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Uzivatel")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Stav As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Stav")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Text As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Text")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Cas As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cas")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CallerID As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CallerID")
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CallerName As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CallerName")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Separator As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Separator")
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Iko1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Iko1")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPhoneLines))
        Dim Iko2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Iko2")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Iko3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Iko3")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Tools As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tools")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ID3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim ID_Stav2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID_Stav")
        Dim ID_Kontakt2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID_Kontakt")
        Dim ID_Uzivatel2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID_Uzivatel")
        Dim Info2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Info")
        Dim Linka2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Linka")
        Dim Uzivatel2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Uzivatel")
        Dim Stav2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Stav")
        Dim Text2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Text")
        Dim Cas2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Cas")
        Dim CallerID2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CallerID")
        Dim CallerName2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("CallerName")
        Me.pnlQuequesWaiting = New System.Windows.Forms.Panel
        Me.lblQueueCount = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Grd = New Core.IxleZaGrid
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlQuequesWaiting.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlQuequesWaiting
        '
        Me.pnlQuequesWaiting.Controls.Add(Me.lblQueueCount)
        Me.pnlQuequesWaiting.Controls.Add(Me.UltraLabel1)
        Me.pnlQuequesWaiting.Controls.Add(Me.Label1)
        Me.pnlQuequesWaiting.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlQuequesWaiting.Location = New System.Drawing.Point(0, 388)
        Me.pnlQuequesWaiting.Name = "pnlQuequesWaiting"
        Me.pnlQuequesWaiting.Size = New System.Drawing.Size(538, 42)
        Me.pnlQuequesWaiting.TabIndex = 50
        '
        'lblQueueCount
        '
        Appearance20.FontData.BoldAsString = "True"
        Appearance20.FontData.SizeInPoints = 20.0!
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance20.TextVAlignAsString = "Middle"
        Me.lblQueueCount.Appearance = Appearance20
        Me.lblQueueCount.AutoSize = True
        Me.lblQueueCount.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblQueueCount.Location = New System.Drawing.Point(112, 1)
        Me.lblQueueCount.Name = "lblQueueCount"
        Me.lblQueueCount.Padding = New System.Drawing.Size(5, 0)
        Me.lblQueueCount.Size = New System.Drawing.Size(35, 41)
        Me.lblQueueCount.TabIndex = 1
        Me.lblQueueCount.Text = "0"
        '
        'UltraLabel1
        '
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 1)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Padding = New System.Drawing.Size(5, 0)
        Me.UltraLabel1.Size = New System.Drawing.Size(112, 41)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Čekající hovory:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(538, 1)
        Me.Label1.TabIndex = 2
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Top"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(538, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.DockedColumn = 0
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.DockedRow = 0
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {LabelTool1, ButtonTool1, PopupMenuTool1})
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbarsManager_Toolbars_Dock_Area_Left_Toolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance42.Image = My.Resources.Resources.Refresh_32
        ButtonTool2.SharedPropsInternal.AppearancesLarge.Appearance = Appearance42
        Appearance41.Image = My.Resources.Resources.Refresh_16
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance41
        ButtonTool2.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool2.SharedPropsInternal.Tag = "<LS:309#>"
        ButtonTool4.SharedPropsInternal.Caption = "Nastavit zákazníka"
        ButtonTool4.SharedPropsInternal.Tag = "<LS:311#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mn_PopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool5})
        LabelTool2.SharedPropsInternal.Spring = True
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool4, PopupMenuTool2, LabelTool2})
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mn_PopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Appearance23.BackColor = System.Drawing.Color.White
        Me.Grd.DisplayLayout.Appearance = Appearance23
        Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Band1.CardSettings.Style = Infragistics.Win.UltraWinGrid.CardStyle.Compressed
        Band1.ColHeaderLines = 2
        Band1.ColHeadersVisible = False
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.None
        ID2.CellAppearance = Appearance4
        ID2.Header.VisiblePosition = 0
        ID2.Hidden = True
        ID2.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        ID2.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        ID2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        ID2.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        ID_Stav.CellAppearance = Appearance9
        ID_Stav.Header.VisiblePosition = 1
        ID_Stav.Hidden = True
        ID_Stav.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        ID_Stav.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        ID_Stav.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        ID_Stav.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        ID_Kontakt.CellAppearance = Appearance26
        ID_Kontakt.Header.VisiblePosition = 2
        ID_Kontakt.Hidden = True
        ID_Kontakt.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        ID_Kontakt.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        ID_Kontakt.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        ID_Kontakt.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        ID_Uzivatel.CellAppearance = Appearance13
        ID_Uzivatel.Header.VisiblePosition = 3
        ID_Uzivatel.Hidden = True
        ID_Uzivatel.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        ID_Uzivatel.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        ID_Uzivatel.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        ID_Uzivatel.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Info.CellAppearance = Appearance1
        Info.Header.VisiblePosition = 4
        Info.Hidden = True
        Info.RowLayoutColumnInfo.LabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.None
        Info.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        Info.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        Info.RowLayoutColumnInfo.OriginX = 1
        Info.RowLayoutColumnInfo.OriginY = 4
        Info.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        Info.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Info.RowLayoutColumnInfo.SpanX = 1
        Info.RowLayoutColumnInfo.SpanY = 1
        Appearance2.FontData.SizeInPoints = 22.0!
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextTrimming = Infragistics.Win.TextTrimming.None
        Appearance2.TextVAlignAsString = "Middle"
        Linka.CellAppearance = Appearance2
        Linka.Header.VisiblePosition = 5
        Linka.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(66, 0)
        Linka.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(66, 0)
        Linka.RowLayoutColumnInfo.OriginX = 0
        Linka.RowLayoutColumnInfo.OriginY = 0
        Linka.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(66, 0)
        Linka.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(66, 0)
        Linka.RowLayoutColumnInfo.SpanX = 4
        Linka.RowLayoutColumnInfo.SpanY = 2
        Linka.Width = 110
        Appearance5.FontData.SizeInPoints = 12.0!
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance5.TextVAlignAsString = "Middle"
        Uzivatel.CellAppearance = Appearance5
        Uzivatel.Header.VisiblePosition = 6
        Uzivatel.RowLayoutColumnInfo.OriginX = 4
        Uzivatel.RowLayoutColumnInfo.OriginY = 0
        Uzivatel.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(355, 0)
        Uzivatel.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(280, 0)
        Uzivatel.RowLayoutColumnInfo.SpanX = 2
        Uzivatel.RowLayoutColumnInfo.SpanY = 1
        Uzivatel.Width = 102
        Appearance7.TextHAlignAsString = "Center"
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance7.TextVAlignAsString = "Middle"
        Stav.CellAppearance = Appearance7
        Stav.Header.VisiblePosition = 7
        Stav.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(130, 0)
        Stav.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(130, 0)
        Stav.RowLayoutColumnInfo.OriginX = 7
        Stav.RowLayoutColumnInfo.OriginY = 1
        Stav.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(130, 15)
        Stav.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(130, 15)
        Stav.RowLayoutColumnInfo.SpanX = 1
        Stav.RowLayoutColumnInfo.SpanY = 1
        Stav.Width = 102
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Text.CellAppearance = Appearance17
        Text.DefaultCellValue = " "
        Text.Header.VisiblePosition = 8
        Text.Hidden = True
        Text.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        Text.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        Text.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        Text.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Appearance53.FontData.BoldAsString = "True"
        Appearance53.FontData.SizeInPoints = 12.0!
        Appearance53.TextHAlignAsString = "Center"
        Appearance53.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance53.TextVAlignAsString = "Middle"
        Cas.CellAppearance = Appearance53
        Cas.DefaultCellValue = "00:00:00"
        Cas.Format = ""
        Cas.Header.VisiblePosition = 9
        Cas.NullText = "00:00:00"
        Cas.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(130, 0)
        Cas.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(130, 0)
        Cas.RowLayoutColumnInfo.OriginX = 7
        Cas.RowLayoutColumnInfo.OriginY = 0
        Cas.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(130, 15)
        Cas.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(130, 15)
        Cas.RowLayoutColumnInfo.SpanX = 1
        Cas.RowLayoutColumnInfo.SpanY = 1
        Cas.Width = 99
        Appearance36.FontData.SizeInPoints = 12.0!
        Appearance36.TextHAlignAsString = "Left"
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance36.TextVAlignAsString = "Middle"
        CallerID.CellAppearance = Appearance36
        CallerID.Header.VisiblePosition = 10
        CallerID.RowLayoutColumnInfo.AllowCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        CallerID.RowLayoutColumnInfo.AllowLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        CallerID.RowLayoutColumnInfo.OriginX = 4
        CallerID.RowLayoutColumnInfo.OriginY = 1
        CallerID.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(355, 0)
        CallerID.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(280, 0)
        CallerID.RowLayoutColumnInfo.SpanX = 2
        CallerID.RowLayoutColumnInfo.SpanY = 1
        Appearance29.FontData.SizeInPoints = 12.0!
        Appearance29.TextHAlignAsString = "Left"
        Appearance29.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance29.TextVAlignAsString = "Middle"
        CallerName.CellAppearance = Appearance29
        CallerName.Header.VisiblePosition = 11
        CallerName.RowLayoutColumnInfo.OriginX = 4
        CallerName.RowLayoutColumnInfo.OriginY = 2
        CallerName.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(457, 0)
        CallerName.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(455, 0)
        CallerName.RowLayoutColumnInfo.SpanX = 4
        CallerName.RowLayoutColumnInfo.SpanY = 1
        Appearance34.BackColor = System.Drawing.Color.Silver
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Separator.CellAppearance = Appearance34
        Separator.Header.VisiblePosition = 12
        Separator.RowLayoutColumnInfo.AllowCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Separator.RowLayoutColumnInfo.AllowLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Separator.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        Separator.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        Separator.RowLayoutColumnInfo.OriginX = 6
        Separator.RowLayoutColumnInfo.OriginY = 0
        Separator.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        Separator.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Separator.RowLayoutColumnInfo.SpanX = 1
        Separator.RowLayoutColumnInfo.SpanY = 2
        Appearance6.ForeColor = System.Drawing.Color.Transparent
        Appearance6.Image = resources.GetObject("Appearance49.Image")
        Appearance6.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Iko1.CellAppearance = Appearance6
        Iko1.Header.VisiblePosition = 13
        Iko1.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(22, 18)
        Iko1.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(22, 18)
        Iko1.RowLayoutColumnInfo.OriginX = 0
        Iko1.RowLayoutColumnInfo.OriginY = 2
        Iko1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(22, 18)
        Iko1.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(22, 18)
        Iko1.RowLayoutColumnInfo.SpanX = 1
        Iko1.RowLayoutColumnInfo.SpanY = 2
        Appearance8.ForeColor = System.Drawing.Color.Transparent
        Appearance8.Image = resources.GetObject("Appearance50.Image")
        Appearance8.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Iko2.CellAppearance = Appearance8
        Iko2.Header.VisiblePosition = 14
        Iko2.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(22, 18)
        Iko2.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(22, 18)
        Iko2.RowLayoutColumnInfo.OriginX = 2
        Iko2.RowLayoutColumnInfo.OriginY = 2
        Iko2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(22, 18)
        Iko2.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(22, 18)
        Iko2.RowLayoutColumnInfo.SpanX = 1
        Iko2.RowLayoutColumnInfo.SpanY = 2
        Appearance10.ForeColor = System.Drawing.Color.Transparent
        Appearance10.Image = resources.GetObject("Appearance51.Image")
        Appearance10.ImageAlpha = Infragistics.Win.Alpha.Opaque
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Iko3.CellAppearance = Appearance10
        Iko3.Header.VisiblePosition = 15
        Iko3.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(22, 18)
        Iko3.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(22, 18)
        Iko3.RowLayoutColumnInfo.OriginX = 3
        Iko3.RowLayoutColumnInfo.OriginY = 2
        Iko3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(22, 18)
        Iko3.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(22, 18)
        Iko3.RowLayoutColumnInfo.SpanX = 1
        Iko3.RowLayoutColumnInfo.SpanY = 2
        Tools.Header.VisiblePosition = 16
        Tools.Hidden = True
        Tools.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(2, 1)
        Tools.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(2, 1)
        Tools.RowLayoutColumnInfo.OriginX = 0
        Tools.RowLayoutColumnInfo.OriginY = 4
        Tools.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(1, 1)
        Tools.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(1, 1)
        Tools.RowLayoutColumnInfo.SpanX = 8
        Tools.RowLayoutColumnInfo.SpanY = 4
        Band1.Columns.AddRange(New Object() {ID2, ID_Stav, ID_Kontakt, ID_Uzivatel, Info, Linka, Uzivatel, Stav, Text, Cas, CallerID, CallerName, Separator, Iko1, Iko2, Iko3, Tools})
        Band1.IndentationGroupByRow = 25
        Band1.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Band1.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Band1.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Band1.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Band1.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Band1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Band1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.Grd.DisplayLayout.BandsSerializer.Add(Band1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.MaxColScrollRegions = 1
        Me.Grd.DisplayLayout.MaxRowScrollRegions = 1
        Me.Grd.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.AllowMultiCellOperations = Infragistics.Win.UltraWinGrid.AllowMultiCellOperation.None
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutColMoving = Infragistics.Win.Layout.GridBagLayoutAllowMoving.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.BackColor2 = System.Drawing.Color.Transparent
        Me.Grd.DisplayLayout.Override.CellAppearance = Appearance15
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.Grd.DisplayLayout.Override.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditorDisplay
        Me.Grd.DisplayLayout.Override.CellPadding = 1
        Me.Grd.DisplayLayout.Override.CellSpacing = 0
        Me.Grd.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.None
        Me.Grd.DisplayLayout.Override.FilterComparisonStyle = Infragistics.Win.UltraWinGrid.FilterComparisonStyle.LogicalOperators
        Me.Grd.DisplayLayout.Override.FilterComparisonType = Infragistics.Win.UltraWinGrid.FilterComparisonType.CaseSensitive
        Me.Grd.DisplayLayout.Override.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
        Me.Grd.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Combo
        Me.Grd.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.Grd.DisplayLayout.Override.GroupBySummaryDisplayStyle = Infragistics.Win.UltraWinGrid.GroupBySummaryDisplayStyle.SummaryCells
        Appearance38.ForeColor = System.Drawing.Color.White
        Appearance38.TextHAlignAsString = "Right"
        Me.Grd.DisplayLayout.Override.GroupBySummaryValueAppearance = Appearance38
        Me.Grd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.Grd.DisplayLayout.Override.NullText = ""
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.Grd.DisplayLayout.Override.RowAlternateAppearance = Appearance16
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance30.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.BorderColor = System.Drawing.Color.DarkGray
        Me.Grd.DisplayLayout.Override.RowAppearance = Appearance30
        Me.Grd.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.Grd.DisplayLayout.Override.RowFilterMode = Infragistics.Win.UltraWinGrid.RowFilterMode.AllRowsInBand
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.Grd.DisplayLayout.Override.RowSpacingAfter = 4
        Me.Grd.DisplayLayout.Override.RowSpacingBefore = 0
        Me.Grd.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.Grd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.IsSuspended = False
        Me.Grd.Location = New System.Drawing.Point(5, 5)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(528, 353)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 41
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.Grd.ViewAddButton = False
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 430)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(538, 0)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Left"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 405)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Phone_List_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(538, 25)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Name = "_Synaptic_Phone_List_Toolbars_Dock_Area_Right"
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 405)
        Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraDataSource1
        '
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {ID3, ID_Stav2, ID_Kontakt2, ID_Uzivatel2, Info2, Linka2, Uzivatel2, Stav2, Text2, Cas2, CallerID2, CallerName2})
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Grd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(538, 363)
        Me.Panel1.TabIndex = 55
        '
        'ctlPhoneLines
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlQuequesWaiting)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Phone_List_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlPhoneLines"
        Me.Size = New System.Drawing.Size(538, 430)
        Me.pnlQuequesWaiting.ResumeLayout(False)
        Me.pnlQuequesWaiting.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlQuequesWaiting As System.Windows.Forms.Panel
    Friend WithEvents lblQueueCount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Phone_List_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
