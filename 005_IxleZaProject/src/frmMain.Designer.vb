<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuProjekty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProjects = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProjectMatrix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProjectTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTemplates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProjectGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTaskGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUlohy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCurrentTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTaskManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMyTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvidence = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPartners = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCharts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNastaveni = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingPersonal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOkno = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHomePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCascade = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.stsMain = New System.Windows.Forms.StatusStrip()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prgMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnCancelOperation = New System.Windows.Forms.ToolStripButton()
        Me.MenuTree = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.mnuMain.SuspendLayout()
        Me.stsMain.SuspendLayout()
        CType(Me.MenuTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProjekty, Me.mnuUlohy, Me.mnuEvidence, Me.mnuNastaveni, Me.mnuOkno})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.MdiWindowListItem = Me.mnuOkno
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1000, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuProjekty
        '
        Me.mnuProjekty.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProjects, Me.mnuProjectMatrix, Me.mnuProjectTree, Me.mnuTemplates, Me.mnuProjectGroups, Me.mnuTaskGroups})
        Me.mnuProjekty.Name = "mnuProjekty"
        Me.mnuProjekty.Text = "&Projekty"
        '
        Me.mnuProjects.Name = "mnuProjects"
        Me.mnuProjects.Tag = "Projects"
        Me.mnuProjects.Text = "Projekty"
        '
        Me.mnuProjectMatrix.Name = "mnuProjectMatrix"
        Me.mnuProjectMatrix.Tag = "ProjectMatrix"
        Me.mnuProjectMatrix.Text = "Matice projektů"
        '
        Me.mnuProjectTree.Name = "mnuProjectTree"
        Me.mnuProjectTree.Tag = "ProjectTree"
        Me.mnuProjectTree.Text = "Strom projektů"
        '
        Me.mnuTemplates.Name = "mnuTemplates"
        Me.mnuTemplates.Tag = "Templates"
        Me.mnuTemplates.Text = "Šablony projektů"
        '
        Me.mnuProjectGroups.Name = "mnuProjectGroups"
        Me.mnuProjectGroups.Tag = "ProjectGroups"
        Me.mnuProjectGroups.Text = "Skupiny projektů"
        '
        Me.mnuTaskGroups.Name = "mnuTaskGroups"
        Me.mnuTaskGroups.Tag = "TaskGroups"
        Me.mnuTaskGroups.Text = "Skupiny úloh"
        '
        'mnuUlohy
        '
        Me.mnuUlohy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurrentTasks, Me.mnuTaskManager, Me.mnuMyTasks})
        Me.mnuUlohy.Name = "mnuUlohy"
        Me.mnuUlohy.Text = "Ú&lohy"
        '
        Me.mnuCurrentTasks.Name = "mnuCurrentTasks"
        Me.mnuCurrentTasks.Tag = "CurrentTasks"
        Me.mnuCurrentTasks.Text = "Aktuální úlohy"
        '
        Me.mnuTaskManager.Name = "mnuTaskManager"
        Me.mnuTaskManager.Tag = "TaskManager"
        Me.mnuTaskManager.Text = "Správce úloh"
        '
        Me.mnuMyTasks.Name = "mnuMyTasks"
        Me.mnuMyTasks.Tag = "MyTasks"
        Me.mnuMyTasks.Text = "Moje úlohy"
        '
        'mnuEvidence
        '
        Me.mnuEvidence.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEvents, Me.mnuPartners, Me.mnuUsers, Me.mnuCharts})
        Me.mnuEvidence.Name = "mnuEvidence"
        Me.mnuEvidence.Text = "&Evidence"
        '
        Me.mnuEvents.Name = "mnuEvents"
        Me.mnuEvents.Tag = "Events"
        Me.mnuEvents.Text = "Kalendář událostí"
        '
        Me.mnuPartners.Name = "mnuPartners"
        Me.mnuPartners.Tag = "Partners"
        Me.mnuPartners.Text = "Partneři"
        '
        Me.mnuUsers.Name = "mnuUsers"
        Me.mnuUsers.Tag = "Users"
        Me.mnuUsers.Text = "Uživatelé"
        '
        Me.mnuCharts.Name = "mnuCharts"
        Me.mnuCharts.Tag = "Charts"
        Me.mnuCharts.Text = "Grafy"
        '
        'mnuNastaveni
        '
        Me.mnuNastaveni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettingGlobal, Me.mnuSettingPersonal})
        Me.mnuNastaveni.Name = "mnuNastaveni"
        Me.mnuNastaveni.Text = "&Nastavení"
        '
        Me.mnuSettingGlobal.Name = "mnuSettingGlobal"
        Me.mnuSettingGlobal.Tag = "SettingGlobal"
        Me.mnuSettingGlobal.Text = "Globální nastavení"
        '
        Me.mnuSettingPersonal.Name = "mnuSettingPersonal"
        Me.mnuSettingPersonal.Tag = "SettingPersonal"
        Me.mnuSettingPersonal.Text = "Osobní nastavení"
        '
        'mnuOkno
        '
        Me.mnuOkno.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHomePage, Me.mnuCascade, Me.mnuTile, Me.mnuCloseAll, Me.mnuEnd})
        Me.mnuOkno.Name = "mnuOkno"
        Me.mnuOkno.Text = "&Okno"
        '
        Me.mnuHomePage.Name = "mnuHomePage"
        Me.mnuHomePage.Tag = "HomePage"
        Me.mnuHomePage.Text = "Domovská stránka"
        '
        Me.mnuCascade.Name = "mnuCascade"
        Me.mnuCascade.Text = "Kaskáda"
        '
        Me.mnuTile.Name = "mnuTile"
        Me.mnuTile.Text = "Dlaždice"
        '
        Me.mnuCloseAll.Name = "mnuCloseAll"
        Me.mnuCloseAll.Text = "Zavřít všechna okna"
        '
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Text = "Konec"
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUser, Me.lblStatus, Me.prgMain, Me.btnCancelOperation})
        Me.stsMain.Location = New System.Drawing.Point(0, 678)
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Size = New System.Drawing.Size(1000, 22)
        Me.stsMain.TabIndex = 2
        '
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = ""
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Spring = True
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        Me.prgMain.Name = "prgMain"
        Me.prgMain.Size = New System.Drawing.Size(200, 16)
        Me.prgMain.Visible = False
        '
        Me.btnCancelOperation.Name = "btnCancelOperation"
        Me.btnCancelOperation.Text = "Přerušit"
        Me.btnCancelOperation.Visible = False
        '
        'MenuTree
        '
        Me.MenuTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.MenuTree.Location = New System.Drawing.Point(0, 24)
        Me.MenuTree.Name = "MenuTree"
        Me.MenuTree.Size = New System.Drawing.Size(190, 654)
        Me.MenuTree.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.MenuTree)
        Me.Controls.Add(Me.stsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IxleZa Project"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        CType(Me.MenuTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuProjekty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjectMatrix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjectTree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTemplates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProjectGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTaskGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUlohy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCurrentTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTaskManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMyTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEvidence As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEvents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPartners As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCharts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNastaveni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOkno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCascade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents prgMain As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnCancelOperation As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuTree As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
End Class
