<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProjects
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Project")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Popis")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatumZahajeni")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DatumDokonceni")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Trvani")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dokoncenost")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StateImage")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Partner")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn8 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Project")
        Dim UltraDataColumn19 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Popis")
        Dim UltraDataColumn22 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumZahajeni")
        Dim UltraDataColumn23 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumDokonceni")
        Dim UltraDataColumn24 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Trvani")
        Dim UltraDataColumn25 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Dokoncenost")
        Dim UltraDataColumn26 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("StateImage")
        Dim UltraDataColumn27 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Partner")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn9 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Project")
        Dim UltraDataColumn20 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Popis")
        Dim UltraDataColumn28 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumZahajeni")
        Dim UltraDataColumn29 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumDokonceni")
        Dim UltraDataColumn40 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Trvani")
        Dim UltraDataColumn41 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Dokoncenost")
        Dim UltraDataColumn42 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("StateImage")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn10 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Project")
        Dim UltraDataColumn30 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Popis")
        Dim UltraDataColumn31 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumZahajeni")
        Dim UltraDataColumn32 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumDokonceni")
        Dim UltraDataColumn45 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Trvani")
        Dim UltraDataColumn46 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Dokoncenost")
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("ID")
        Dim UltraDataColumn11 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Project")
        Dim UltraDataColumn33 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Popis")
        Dim UltraDataColumn34 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumZahajeni")
        Dim UltraDataColumn35 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DatumDokonceni")
        Dim UltraDataColumn47 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Trvani")
        Dim UltraDataColumn48 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Dokoncenost")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("main")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ShowInternal", "")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblspring")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("lblspring")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ShowInternal", "")
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblProjectState = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDurationDays = New Infragistics.Win.Misc.UltraLabel()
        Me.pgProjectState = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFinishedTasks = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDateEnd = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDateStart = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblProjectDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblProjectName = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlProjectTasks1 = New IxleZa.Project.ctlProjectTasks()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlTasksComment1 = New IxleZa.Project.ctlTasksComment()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CtlFilesView1 = New IxleZa.Project.ctlFilesView()
        Me.Grd = New Core.IxleZaGrid()
        Me.UltraDataSource4 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraDataSource3 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraDataSource2 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraDataSource1 = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.pnProjectList = New System.Windows.Forms.Panel()
        Me.pnProjectList_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me._pnProjectList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._pnProjectList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._pnProjectList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._pnProjectList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnProjectList.SuspendLayout()
        Me.pnProjectList_Fill_Panel.ClientArea.SuspendLayout()
        Me.pnProjectList_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.lblProjectState)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDurationDays)
        Me.UltraTabPageControl1.Controls.Add(Me.pgProjectState)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFinishedTasks)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDateEnd)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDateStart)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.lblProjectDesc)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl1.Controls.Add(Me.lblProjectName)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(483, 421)
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.DarkGray
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(22, 181)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(443, 1)
        Me.UltraLabel2.TabIndex = 6
        '
        'lblProjectState
        '
        Me.lblProjectState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.SizeInPoints = 16.0!
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblProjectState.Appearance = Appearance6
        Me.lblProjectState.Location = New System.Drawing.Point(175, 248)
        Me.lblProjectState.Name = "lblProjectState"
        Me.lblProjectState.Size = New System.Drawing.Size(118, 28)
        Me.lblProjectState.TabIndex = 21
        Me.lblProjectState.Text = "60 %"
        '
        'UltraLabel13
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance8
        Me.UltraLabel13.Location = New System.Drawing.Point(22, 248)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(147, 28)
        Me.UltraLabel13.TabIndex = 20
        Me.UltraLabel13.Text = "Stav plnění:"
        '
        'UltraLabel11
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance12.TextVAlignAsString = "Top"
        Me.UltraLabel11.Appearance = Appearance12
        Me.UltraLabel11.Location = New System.Drawing.Point(22, 193)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel11.TabIndex = 19
        Me.UltraLabel11.Text = "Trvání k dnešnímu dni:"
        '
        'lblDurationDays
        '
        Me.lblDurationDays.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextVAlignAsString = "Top"
        Me.lblDurationDays.Appearance = Appearance11
        Me.lblDurationDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDurationDays.Location = New System.Drawing.Point(175, 193)
        Me.lblDurationDays.Name = "lblDurationDays"
        Me.lblDurationDays.Size = New System.Drawing.Size(290, 23)
        Me.lblDurationDays.TabIndex = 18
        Me.lblDurationDays.Text = "---"
        '
        'pgProjectState
        '
        Me.pgProjectState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.pgProjectState.Appearance = Appearance5
        Me.pgProjectState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        Appearance7.BackColor = System.Drawing.Color.Chartreuse
        Appearance7.BackColor2 = System.Drawing.Color.Lime
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.pgProjectState.FillAppearance = Appearance7
        Me.pgProjectState.Location = New System.Drawing.Point(299, 248)
        Me.pgProjectState.Name = "pgProjectState"
        Me.pgProjectState.Size = New System.Drawing.Size(166, 28)
        Me.pgProjectState.TabIndex = 3
        Me.pgProjectState.Text = "[Formatted]"
        Me.pgProjectState.UseAppStyling = False
        Me.pgProjectState.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.pgProjectState.Value = 70
        '
        'UltraLabel9
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Top"
        Me.UltraLabel9.Appearance = Appearance3
        Me.UltraLabel9.Location = New System.Drawing.Point(22, 220)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel9.TabIndex = 17
        Me.UltraLabel9.Text = "Vyřešené úlohy:"
        '
        'lblFinishedTasks
        '
        Me.lblFinishedTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.SizeInPoints = 10.0!
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance14.TextVAlignAsString = "Top"
        Me.lblFinishedTasks.Appearance = Appearance14
        Me.lblFinishedTasks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFinishedTasks.Location = New System.Drawing.Point(175, 220)
        Me.lblFinishedTasks.Name = "lblFinishedTasks"
        Me.lblFinishedTasks.Size = New System.Drawing.Size(290, 23)
        Me.lblFinishedTasks.TabIndex = 16
        Me.lblFinishedTasks.Text = "---"
        '
        'UltraLabel7
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Top"
        Me.UltraLabel7.Appearance = Appearance16
        Me.UltraLabel7.Location = New System.Drawing.Point(22, 147)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel7.TabIndex = 15
        Me.UltraLabel7.Text = "Datum ukončení:"
        '
        'lblDateEnd
        '
        Me.lblDateEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.FontData.SizeInPoints = 10.0!
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance19.TextVAlignAsString = "Top"
        Me.lblDateEnd.Appearance = Appearance19
        Me.lblDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDateEnd.Location = New System.Drawing.Point(175, 147)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(290, 23)
        Me.lblDateEnd.TabIndex = 14
        Me.lblDateEnd.Text = "---"
        '
        'UltraLabel5
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance15.TextVAlignAsString = "Top"
        Me.UltraLabel5.Appearance = Appearance15
        Me.UltraLabel5.Location = New System.Drawing.Point(22, 120)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel5.TabIndex = 13
        Me.UltraLabel5.Text = "Datum zahájení:"
        '
        'lblDateStart
        '
        Me.lblDateStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.SizeInPoints = 10.0!
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance17.TextVAlignAsString = "Top"
        Me.lblDateStart.Appearance = Appearance17
        Me.lblDateStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDateStart.Location = New System.Drawing.Point(175, 120)
        Me.lblDateStart.Name = "lblDateStart"
        Me.lblDateStart.Size = New System.Drawing.Size(290, 23)
        Me.lblDateStart.TabIndex = 12
        Me.lblDateStart.Text = "---"
        '
        'UltraLabel3
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextVAlignAsString = "Top"
        Me.UltraLabel3.Appearance = Appearance4
        Me.UltraLabel3.Location = New System.Drawing.Point(22, 41)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel3.TabIndex = 11
        Me.UltraLabel3.Text = "Popis projektu:"
        '
        'lblProjectDesc
        '
        Me.lblProjectDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.FontData.SizeInPoints = 10.0!
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Top"
        Me.lblProjectDesc.Appearance = Appearance13
        Me.lblProjectDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProjectDesc.Location = New System.Drawing.Point(175, 41)
        Me.lblProjectDesc.Name = "lblProjectDesc"
        Me.lblProjectDesc.Size = New System.Drawing.Size(290, 73)
        Me.lblProjectDesc.TabIndex = 10
        Me.lblProjectDesc.Text = "---"
        '
        'UltraLabel1
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance18.TextVAlignAsString = "Top"
        Me.UltraLabel1.Appearance = Appearance18
        Me.UltraLabel1.Location = New System.Drawing.Point(22, 14)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(147, 23)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.Text = "Název projektu:"
        '
        'lblProjectName
        '
        Me.lblProjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Appearance20.FontData.SizeInPoints = 10.0!
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance20.TextVAlignAsString = "Top"
        Me.lblProjectName.Appearance = Appearance20
        Me.lblProjectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(175, 14)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(290, 23)
        Me.lblProjectName.TabIndex = 5
        Me.lblProjectName.Text = "---"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CtlProjectTasks1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(483, 421)
        '
        'CtlProjectTasks1
        '
        Me.CtlProjectTasks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectTasks1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectTasks1.Name = "CtlProjectTasks1"
        Me.CtlProjectTasks1.Size = New System.Drawing.Size(483, 421)
        Me.CtlProjectTasks1.TabIndex = 9
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.CtlTasksComment1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(483, 421)
        '
        'CtlTasksComment1
        '
        Me.CtlTasksComment1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlTasksComment1.Location = New System.Drawing.Point(0, 0)
        Me.CtlTasksComment1.Name = "CtlTasksComment1"
        Me.CtlTasksComment1.Size = New System.Drawing.Size(483, 421)
        Me.CtlTasksComment1.TabIndex = 2
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.CtlFilesView1)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(483, 421)
        '
        'CtlFilesView1
        '
        Me.CtlFilesView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFilesView1.Location = New System.Drawing.Point(0, 0)
        Me.CtlFilesView1.Name = "CtlFilesView1"
        Me.CtlFilesView1.Size = New System.Drawing.Size(483, 421)
        Me.CtlFilesView1.TabIndex = 0
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.Grd.DataSource = Me.UltraDataSource4
        Me.Grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraBand1.ColHeaderLines = 2
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn2.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.TextHAlignAsString = "Left"
        Appearance21.TextVAlignAsString = "Middle"
        UltraGridColumn2.CellAppearance = Appearance21
        UltraGridColumn2.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Appearance22.TextHAlignAsString = "Left"
        UltraGridColumn2.Header.Appearance = Appearance22
        UltraGridColumn2.Header.Caption = "Projekt"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(184, 17)
        UltraGridColumn2.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn3.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.ForeColor = System.Drawing.Color.Gray
        Appearance23.TextVAlignAsString = "Middle"
        UltraGridColumn3.CellAppearance = Appearance23
        UltraGridColumn3.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Appearance24.TextHAlignAsString = "Left"
        UltraGridColumn3.Header.Appearance = Appearance24
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 1
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(184, 0)
        UltraGridColumn3.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn4.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraGridColumn4.CellAppearance = Appearance25
        UltraGridColumn4.Header.Caption = "Zahájeno"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 9
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(67, 0)
        UltraGridColumn4.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn5.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraGridColumn5.CellAppearance = Appearance26
        UltraGridColumn5.Header.Caption = "Dokončeno"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 9
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 1
        UltraGridColumn5.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(67, 0)
        UltraGridColumn5.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn6.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.TextHAlignAsString = "Right"
        UltraGridColumn6.CellAppearance = Appearance27
        UltraGridColumn6.Header.Caption = "Trvání"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 9
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 2
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(67, 0)
        UltraGridColumn6.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 1
        UltraGridColumn7.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.None
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.FontData.SizeInPoints = 12.0!
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        UltraGridColumn7.CellAppearance = Appearance28
        UltraGridColumn7.Header.Caption = "Hotovo (%)"
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(72, 0)
        UltraGridColumn7.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 57)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 3
        UltraGridColumn8.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridColumn8.AutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.None
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        UltraGridColumn8.CellAppearance = Appearance29
        UltraGridColumn8.Header.Caption = ""
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.LockedWidth = True
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(48, 0)
        UltraGridColumn8.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 57)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 3
        Appearance9.TextHAlignAsString = "Left"
        UltraGridColumn9.Header.Appearance = Appearance9
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 1
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 1
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(184, 0)
        UltraGridColumn9.RowLayoutColumnInfo.PreferredLabelSize = New System.Drawing.Size(0, 19)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 8
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 1
        UltraBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9})
        UltraBand1.IndentationGroupByRow = 25
        UltraBand1.RowLayoutStyle = Infragistics.Win.UltraWinGrid.RowLayoutStyle.ColumnLayout
        Me.Grd.DisplayLayout.BandsSerializer.Add(UltraBand1)
        Me.Grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.MaxColScrollRegions = 1
        Me.Grd.DisplayLayout.MaxRowScrollRegions = 1
        Me.Grd.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutCellSpanSizing = Infragistics.Win.Layout.GridBagLayoutAllowSpanSizing.None
        Me.Grd.DisplayLayout.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Horizontal
        Me.Grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooter = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryFooterCaption = Infragistics.Win.UIElementBorderStyle.None
        Me.Grd.DisplayLayout.Override.BorderStyleSummaryValue = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance10.FontData.SizeInPoints = 6.5!
        Me.Grd.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grd.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.Grd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 0)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(371, 412)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 4
        Me.Grd.Text = "UltraGrid1"
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.Grd.ViewAddButton = False
        '
        'UltraDataSource4
        '
        UltraDataColumn1.DataType = GetType(Integer)
        UltraDataColumn24.DataType = GetType(Integer)
        UltraDataColumn25.DataType = GetType(Decimal)
        Me.UltraDataSource4.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn8, UltraDataColumn19, UltraDataColumn22, UltraDataColumn23, UltraDataColumn24, UltraDataColumn25, UltraDataColumn26, UltraDataColumn27})
        '
        'UltraDataSource3
        '
        UltraDataColumn2.DataType = GetType(Integer)
        UltraDataColumn40.DataType = GetType(Integer)
        UltraDataColumn41.DataType = GetType(Decimal)
        Me.UltraDataSource3.Band.Columns.AddRange(New Object() {UltraDataColumn2, UltraDataColumn9, UltraDataColumn20, UltraDataColumn28, UltraDataColumn29, UltraDataColumn40, UltraDataColumn41, UltraDataColumn42})
        '
        'UltraDataSource2
        '
        UltraDataColumn3.DataType = GetType(Integer)
        UltraDataColumn45.DataType = GetType(Integer)
        UltraDataColumn46.DataType = GetType(Decimal)
        Me.UltraDataSource2.Band.Columns.AddRange(New Object() {UltraDataColumn3, UltraDataColumn10, UltraDataColumn30, UltraDataColumn31, UltraDataColumn32, UltraDataColumn45, UltraDataColumn46})
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraSplitter1.Location = New System.Drawing.Point(371, 0)
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 183
        Me.UltraSplitter1.Size = New System.Drawing.Size(6, 455)
        Me.UltraSplitter1.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraTabControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(377, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(495, 455)
        Me.Panel1.TabIndex = 15
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(4, 4)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(487, 447)
        Me.UltraTabControl1.TabIndex = 0
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "Obecné"
        Tab2.TabPage = Me.UltraTabPageControl2
        Tab2.Text = "Položky"
        Tab3.TabPage = Me.UltraTabPageControl3
        Tab3.Text = "Komentáře"
        Tab4.TabPage = Me.UltraTabPageControl4
        Tab4.Text = "Přílohy"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3, Tab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(483, 421)
        '
        'UltraDataSource1
        '
        UltraDataColumn4.DataType = GetType(Integer)
        UltraDataColumn34.DefaultValue = "1.1.0001 0:00:00"
        UltraDataColumn35.DefaultValue = "1.1.0001 0:00:00"
        UltraDataColumn47.DataType = GetType(Integer)
        UltraDataColumn47.DefaultValue = 0
        UltraDataColumn48.DataType = GetType(Decimal)
        Me.UltraDataSource1.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn11, UltraDataColumn33, UltraDataColumn34, UltraDataColumn35, UltraDataColumn47, UltraDataColumn48})
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.pnProjectList
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool3, ButtonTool11, StateButtonTool1, LabelTool2, ButtonTool1})
        UltraToolbar1.Settings.UseLargeImages = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "main"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyInMenus
        Appearance31.Image = My.Resources.Document
        ButtonTool16.SharedPropsInternal.AppearancesLarge.Appearance = Appearance31
        Appearance32.Image = My.Resources.Document1
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance32
        ButtonTool16.SharedPropsInternal.Caption = "Přidat"
        ButtonTool16.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance33.Image = My.Resources.Edit1
        ButtonTool15.SharedPropsInternal.AppearancesLarge.Appearance = Appearance33
        Appearance34.Image = My.Resources.Edit2
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance34
        ButtonTool15.SharedPropsInternal.Caption = "Upravit"
        ButtonTool15.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance35.Image = My.Resources.delete_32
        ButtonTool14.SharedPropsInternal.AppearancesLarge.Appearance = Appearance35
        Appearance36.Image = My.Resources.close_16_a2
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance36
        ButtonTool14.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool14.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance37.Image = My.Resources.Refresh_32
        ButtonTool13.SharedPropsInternal.AppearancesLarge.Appearance = Appearance37
        Appearance38.Image = My.Resources.Refresh_16
        ButtonTool13.SharedPropsInternal.AppearancesSmall.Appearance = Appearance38
        ButtonTool13.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool13.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        LabelTool1.SharedPropsInternal.Spring = True
        StateButtonTool2.SharedPropsInternal.Caption = "Interní projekty"
        StateButtonTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        StateButtonTool2.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool16, ButtonTool15, ButtonTool14, ButtonTool13, LabelTool1, StateButtonTool2})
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
        Me.pnProjectList.Size = New System.Drawing.Size(371, 455)
        Me.pnProjectList.TabIndex = 16
        '
        'pnProjectList_Fill_Panel
        '
        '
        'pnProjectList_Fill_Panel.ClientArea
        '
        Me.pnProjectList_Fill_Panel.ClientArea.Controls.Add(Me.Grd)
        Me.pnProjectList_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnProjectList_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnProjectList_Fill_Panel.Location = New System.Drawing.Point(0, 43)
        Me.pnProjectList_Fill_Panel.Name = "pnProjectList_Fill_Panel"
        Me.pnProjectList_Fill_Panel.Size = New System.Drawing.Size(371, 412)
        Me.pnProjectList_Fill_Panel.TabIndex = 0
        '
        '_pnProjectList_Toolbars_Dock_Area_Left
        '
        Me._pnProjectList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._pnProjectList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Left.Name = "_pnProjectList_Toolbars_Dock_Area_Left"
        Me._pnProjectList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 412)
        Me._pnProjectList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_pnProjectList_Toolbars_Dock_Area_Right
        '
        Me._pnProjectList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._pnProjectList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(371, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Right.Name = "_pnProjectList_Toolbars_Dock_Area_Right"
        Me._pnProjectList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 412)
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
        Me._pnProjectList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(371, 43)
        Me._pnProjectList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_pnProjectList_Toolbars_Dock_Area_Bottom
        '
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 455)
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Name = "_pnProjectList_Toolbars_Dock_Area_Bottom"
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(371, 0)
        Me._pnProjectList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlProjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.pnProjectList)
        Me.Name = "ctlProjects"
        Me.Size = New System.Drawing.Size(872, 455)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraDataSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnProjectList.ResumeLayout(False)
        Me.pnProjectList_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pnProjectList_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents CtlProjectTasks1 As IxleZa.Project.ctlProjectTasks
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraDataSource2 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraDataSource1 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgProjectState As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectDesc As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlFilesView1 As IxleZa.Project.ctlFilesView
    Friend WithEvents pnProjectList As System.Windows.Forms.Panel
    Friend WithEvents pnProjectList_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnProjectList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateEnd As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFinishedTasks As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDurationDays As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblProjectState As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlTasksComment1 As IxleZa.Project.ctlTasksComment
    Friend WithEvents UltraDataSource3 As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents UltraDataSource4 As Infragistics.Win.UltraWinDataSource.UltraDataSource
End Class
