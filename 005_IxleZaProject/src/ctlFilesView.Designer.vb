<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFilesView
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ListViewSubItemColumn1 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Typ")
        Dim ListViewSubItemColumn2 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Uzivatel")
        Dim ListViewSubItemColumn3 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Datum")
        Dim ListViewSubItemColumn4 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Velikost")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewIcons")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblSpring")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewDetails")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewIcons")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblSpring")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Me.ctlFilesView_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.pnTransfer = New System.Windows.Forms.Panel()
        Me.lblBytesTransfered = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblProgressInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraProgressBar1 = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.btnCancelTransfer = New Infragistics.Win.Misc.UltraButton()
        Me.pnRefreshIndicator = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lstFiles = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ilLarge = New System.Windows.Forms.ImageList(Me.components)
        Me._ctlFilesView_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._ctlFilesView_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlFilesView_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ctlFilesView_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlFilesView_Fill_Panel.SuspendLayout()
        Me.pnTransfer.SuspendLayout()
        Me.pnRefreshIndicator.ClientArea.SuspendLayout()
        Me.pnRefreshIndicator.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctlFilesView_Fill_Panel
        '
        '
        'ctlFilesView_Fill_Panel.ClientArea
        '
        Me.ctlFilesView_Fill_Panel.ClientArea.Controls.Add(Me.pnTransfer)
        Me.ctlFilesView_Fill_Panel.ClientArea.Controls.Add(Me.pnRefreshIndicator)
        Me.ctlFilesView_Fill_Panel.ClientArea.Controls.Add(Me.lstFiles)
        Me.ctlFilesView_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlFilesView_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlFilesView_Fill_Panel.Location = New System.Drawing.Point(0, 43)
        Me.ctlFilesView_Fill_Panel.Name = "ctlFilesView_Fill_Panel"
        Me.ctlFilesView_Fill_Panel.Size = New System.Drawing.Size(640, 361)
        Me.ctlFilesView_Fill_Panel.TabIndex = 0
        '
        'pnTransfer
        '
        Me.pnTransfer.BackColor = System.Drawing.Color.White
        Me.pnTransfer.Controls.Add(Me.lblBytesTransfered)
        Me.pnTransfer.Controls.Add(Me.UltraLabel2)
        Me.pnTransfer.Controls.Add(Me.lblProgressInfo)
        Me.pnTransfer.Controls.Add(Me.UltraProgressBar1)
        Me.pnTransfer.Controls.Add(Me.btnCancelTransfer)
        Me.pnTransfer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnTransfer.Location = New System.Drawing.Point(0, 235)
        Me.pnTransfer.Name = "pnTransfer"
        Me.pnTransfer.Size = New System.Drawing.Size(640, 126)
        Me.pnTransfer.TabIndex = 7
        Me.pnTransfer.Visible = False
        '
        'lblBytesTransfered
        '
        Me.lblBytesTransfered.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance12.TextVAlignAsString = "Middle"
        Me.lblBytesTransfered.Appearance = Appearance12
        Me.lblBytesTransfered.Location = New System.Drawing.Point(22, 82)
        Me.lblBytesTransfered.Name = "lblBytesTransfered"
        Me.lblBytesTransfered.Size = New System.Drawing.Size(519, 28)
        Me.lblBytesTransfered.TabIndex = 8
        Me.lblBytesTransfered.Text = "---"
        '
        'UltraLabel2
        '
        Appearance3.BackColor = System.Drawing.Color.DarkGray
        Me.UltraLabel2.Appearance = Appearance3
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(640, 1)
        Me.UltraLabel2.TabIndex = 6
        '
        'lblProgressInfo
        '
        Me.lblProgressInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblProgressInfo.Appearance = Appearance4
        Me.lblProgressInfo.Location = New System.Drawing.Point(22, 15)
        Me.lblProgressInfo.Name = "lblProgressInfo"
        Me.lblProgressInfo.Size = New System.Drawing.Size(600, 23)
        Me.lblProgressInfo.TabIndex = 5
        Me.lblProgressInfo.Text = "---"
        '
        'UltraProgressBar1
        '
        Me.UltraProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.UltraProgressBar1.Appearance = Appearance5
        Me.UltraProgressBar1.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Appearance6.BackColor = System.Drawing.Color.Gold
        Appearance6.BackColor2 = System.Drawing.Color.Orange
        Appearance6.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Me.UltraProgressBar1.FillAppearance = Appearance6
        Me.UltraProgressBar1.Location = New System.Drawing.Point(22, 41)
        Me.UltraProgressBar1.Name = "UltraProgressBar1"
        Me.UltraProgressBar1.Size = New System.Drawing.Size(600, 28)
        Me.UltraProgressBar1.TabIndex = 3
        Me.UltraProgressBar1.Text = "[Formatted]"
        Me.UltraProgressBar1.UseAppStyling = False
        Me.UltraProgressBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraProgressBar1.Value = 70
        '
        'btnCancelTransfer
        '
        Me.btnCancelTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelTransfer.Location = New System.Drawing.Point(547, 82)
        Me.btnCancelTransfer.Name = "btnCancelTransfer"
        Me.btnCancelTransfer.Size = New System.Drawing.Size(75, 28)
        Me.btnCancelTransfer.TabIndex = 4
        Me.btnCancelTransfer.Text = "Storno"
        '
        'pnRefreshIndicator
        '
        Me.pnRefreshIndicator.Anchor = System.Windows.Forms.AnchorStyles.None
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.pnRefreshIndicator.Appearance = Appearance7
        Me.pnRefreshIndicator.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        '
        'pnRefreshIndicator.ClientArea
        '
        Me.pnRefreshIndicator.ClientArea.Controls.Add(Me.UltraLabel1)
        Me.pnRefreshIndicator.ClientArea.Controls.Add(Me.PictureBox1)
        Me.pnRefreshIndicator.Location = New System.Drawing.Point(175, 146)
        Me.pnRefreshIndicator.Name = "pnRefreshIndicator"
        Me.pnRefreshIndicator.Size = New System.Drawing.Size(291, 69)
        Me.pnRefreshIndicator.TabIndex = 8
        Me.pnRefreshIndicator.Visible = False
        '
        'UltraLabel1
        '
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(69, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(222, 69)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Probíhá aktualizace obsahu složky..."
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = My.Resources.Resources.load_indicator_orange
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 69)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lstFiles
        '
        Me.lstFiles.AllowDrop = True
        Me.lstFiles.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.lstFiles, "mnPopUp")
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.ItemSettings.LassoSelectMode = CType(1, Infragistics.Win.UltraWinListView.LassoSelectMode)
        Me.lstFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstFiles.MainColumn.Key = "Nazev"
        Me.lstFiles.MainColumn.Text = "Název souboru"
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(640, 361)
        ListViewSubItemColumn1.Key = "Typ"
        ListViewSubItemColumn1.Text = "Typ souboru"
        ListViewSubItemColumn1.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[True]
        ListViewSubItemColumn2.Key = "Uzivatel"
        ListViewSubItemColumn2.Text = "Vytvořil"
        ListViewSubItemColumn2.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[False]
        ListViewSubItemColumn3.Key = "Datum"
        ListViewSubItemColumn3.Text = "Datum"
        ListViewSubItemColumn3.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[False]
        ListViewSubItemColumn4.Key = "Velikost"
        ListViewSubItemColumn4.Text = "Velikost"
        ListViewSubItemColumn4.VisibleInTilesView = Infragistics.Win.DefaultableBoolean.[True]
        Me.lstFiles.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {ListViewSubItemColumn1, ListViewSubItemColumn2, ListViewSubItemColumn3, ListViewSubItemColumn4})
        Me.lstFiles.TabIndex = 6
        Me.lstFiles.Text = "UltraListView1"
        Me.lstFiles.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstFiles.ViewSettingsDetails.AutoFitColumns = CType(2, Infragistics.Win.UltraWinListView.AutoFitColumns)
        Me.lstFiles.ViewSettingsDetails.ColumnHeaderStyle = CType(3, Infragistics.Win.HeaderStyle)
        Me.lstFiles.ViewSettingsDetails.ImageList = Me.ilSmall
        Me.lstFiles.ViewSettingsDetails.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstFiles.ViewSettingsThumbnails.ImageList = Me.ilLarge
        Me.lstFiles.ViewSettingsThumbnails.ImageSize = New System.Drawing.Size(32, 32)
        Me.lstFiles.ViewSettingsTiles.ImageList = Me.ilLarge
        Me.lstFiles.ViewSettingsTiles.ImageSize = New System.Drawing.Size(32, 32)
        Me.lstFiles.ViewSettingsTiles.Spacing = New System.Drawing.Size(1, 1)
        '
        'ilSmall
        '
        Me.ilSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'ilLarge
        '
        Me.ilLarge.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilLarge.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilLarge.TransparentColor = System.Drawing.Color.Transparent
        '
        '_ctlFilesView_Toolbars_Dock_Area_Left
        '
        Me._ctlFilesView_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlFilesView_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlFilesView_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlFilesView_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlFilesView_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._ctlFilesView_Toolbars_Dock_Area_Left.Name = "_ctlFilesView_Toolbars_Dock_Area_Left"
        Me._ctlFilesView_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 361)
        Me._ctlFilesView_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        LabelTool1.InstanceProps.Width = 25
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, LabelTool1, ButtonTool12})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance15.Image = My.Resources.Resources.Window_Tile
        ButtonTool13.SharedPropsInternal.AppearancesLarge.Appearance = Appearance15
        Appearance14.Image = My.Resources.Resources.Window1
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance14
        ButtonTool13.SharedPropsInternal.Caption = "Detaily"
        ButtonTool13.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance13.Image = My.Resources.Resources.Window
        ButtonTool11.SharedPropsInternal.AppearancesLarge.Appearance = Appearance13
        ButtonTool11.SharedPropsInternal.Caption = "Ikony"
        ButtonTool11.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance16.Image = My.Resources.Resources.Refresh_32
        ButtonTool5.SharedPropsInternal.AppearancesLarge.Appearance = Appearance16
        Appearance1.Image = My.Resources.Resources.Refresh_16
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool5.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool5.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance9.Image = My.Resources.Resources.Folder_Move_Left
        ButtonTool10.SharedPropsInternal.AppearancesLarge.Appearance = Appearance9
        Appearance2.Image = My.Resources.Resources.Folder_Move_Left1
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool10.SharedPropsInternal.Caption = "Import"
        ButtonTool10.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        LabelTool2.SharedPropsInternal.Spring = True
        Appearance20.Image = My.Resources.Resources.delete_321
        ButtonTool4.SharedPropsInternal.AppearancesLarge.Appearance = Appearance20
        Appearance19.Image = My.Resources.Resources.close_16_a1
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool4.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool4.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.Del
        Appearance21.Image = My.Resources.Resources.Folder_Move_Right1
        ButtonTool1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance21
        Appearance22.Image = My.Resources.Resources.Folder_Move_Right
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance22
        ButtonTool1.SharedPropsInternal.Caption = "Export"
        ButtonTool1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        PopupMenuTool1.SharedPropsInternal.Caption = "mnPopUp"
        ButtonTool15.InstanceProps.IsFirstInGroup = True
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool15, ButtonTool14})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool11, ButtonTool5, ButtonTool10, LabelTool2, ButtonTool4, ButtonTool1, PopupMenuTool1})
        '
        '_ctlFilesView_Toolbars_Dock_Area_Right
        '
        Me._ctlFilesView_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlFilesView_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlFilesView_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlFilesView_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlFilesView_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(640, 43)
        Me._ctlFilesView_Toolbars_Dock_Area_Right.Name = "_ctlFilesView_Toolbars_Dock_Area_Right"
        Me._ctlFilesView_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 361)
        Me._ctlFilesView_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlFilesView_Toolbars_Dock_Area_Top
        '
        Me._ctlFilesView_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlFilesView_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlFilesView_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlFilesView_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlFilesView_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlFilesView_Toolbars_Dock_Area_Top.Name = "_ctlFilesView_Toolbars_Dock_Area_Top"
        Me._ctlFilesView_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(640, 43)
        Me._ctlFilesView_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlFilesView_Toolbars_Dock_Area_Bottom
        '
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 404)
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.Name = "_ctlFilesView_Toolbars_Dock_Area_Bottom"
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(640, 0)
        Me._ctlFilesView_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlFilesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctlFilesView_Fill_Panel)
        Me.Controls.Add(Me._ctlFilesView_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlFilesView_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlFilesView_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlFilesView_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlFilesView"
        Me.Size = New System.Drawing.Size(640, 404)
        Me.ctlFilesView_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlFilesView_Fill_Panel.ResumeLayout(False)
        Me.pnTransfer.ResumeLayout(False)
        Me.pnRefreshIndicator.ClientArea.ResumeLayout(False)
        Me.pnRefreshIndicator.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlFilesView_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _ctlFilesView_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlFilesView_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlFilesView_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlFilesView_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lstFiles As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents ilLarge As System.Windows.Forms.ImageList
    Friend WithEvents pnTransfer As System.Windows.Forms.Panel
    Friend WithEvents UltraProgressBar1 As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents btnCancelTransfer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblProgressInfo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnRefreshIndicator As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBytesTransfered As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

End Class
