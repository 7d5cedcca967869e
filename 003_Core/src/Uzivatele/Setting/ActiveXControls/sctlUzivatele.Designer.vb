Namespace Uzivatele.Setting.ActiveXControls
Partial Class sctlUzivatele
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlUzivatele))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Archivace", "")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnPopUp")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Archivace", "")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.btnKarty = New Infragistics.Win.Misc.UltraButton()
        Me.btnModuly = New Infragistics.Win.Misc.UltraButton()
        Me.btnHesla = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrava = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboUcty = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.img_Info = New System.Windows.Forms.PictureBox()
        Me.AxGridInfo1 = New AXGridInfo()
        Me.Grd = New Core.IxleZaGrid()
        Me.ImgMinus = New System.Windows.Forms.PictureBox()
        Me.ImgPlus = New System.Windows.Forms.PictureBox()
        Me.ImgActive = New System.Windows.Forms.PictureBox()
        Me.ImgArchived = New System.Windows.Forms.PictureBox()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.AxFindBar1 = New AXFindBar()
        Me.IxlezaCaption1 = New IxlezaCaption()
        Me.UltraSplitter1 = New Infragistics.Win.Misc.UltraSplitter()
        Me.ubUser = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        CType(Me.cboUcty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgArchived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ubUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ubUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.btnKarty)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.btnModuly)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.btnHesla)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.btnPrava)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.Panel1)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cboUcty)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(17, 151)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Padding = New System.Windows.Forms.Padding(5)
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(198, 170)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'btnKarty
        '
        Me.btnKarty.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnKarty.Location = New System.Drawing.Point(5, 124)
        Me.btnKarty.Name = "btnKarty"
        Me.btnKarty.Size = New System.Drawing.Size(188, 31)
        Me.btnKarty.TabIndex = 3
        Me.btnKarty.Text = "Přístupové karty"
        '
        'btnModuly
        '
        Me.btnModuly.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnModuly.Location = New System.Drawing.Point(5, 93)
        Me.btnModuly.Name = "btnModuly"
        Me.btnModuly.Size = New System.Drawing.Size(188, 31)
        Me.btnModuly.TabIndex = 2
        Me.btnModuly.Text = "Zobrazení modulů"
        '
        'btnHesla
        '
        Me.btnHesla.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnHesla.Location = New System.Drawing.Point(5, 62)
        Me.btnHesla.Name = "btnHesla"
        Me.btnHesla.Size = New System.Drawing.Size(188, 31)
        Me.btnHesla.TabIndex = 1
        Me.btnHesla.Text = "Nastavení hesel"
        '
        'btnPrava
        '
        Me.btnPrava.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPrava.Location = New System.Drawing.Point(5, 31)
        Me.btnPrava.Name = "btnPrava"
        Me.btnPrava.Size = New System.Drawing.Size(188, 31)
        Me.btnPrava.TabIndex = 0
        Me.btnPrava.Text = "Rozšířená oprávnění"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(5, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(188, 5)
        Me.Panel1.TabIndex = 400
        '
        'cboUcty
        '
        Me.cboUcty.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.cboUcty.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.cboUcty.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboUcty.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboUcty.Location = New System.Drawing.Point(5, 5)
        Me.cboUcty.Name = "cboUcty"
        Me.cboUcty.Size = New System.Drawing.Size(188, 21)
        Me.cboUcty.TabIndex = 4
        Me.cboUcty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.img_Info)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 78)
        Me.GroupBox1.TabIndex = 281
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Visible = False
        '
        'img_Info
        '
        Me.img_Info.Image = CType(resources.GetObject("img_Info.Image"), System.Drawing.Image)
        Me.img_Info.Location = New System.Drawing.Point(14, 28)
        Me.img_Info.Name = "img_Info"
        Me.img_Info.Size = New System.Drawing.Size(32, 24)
        Me.img_Info.TabIndex = 0
        Me.img_Info.TabStop = False
        '
        'AxGridInfo1
        '
        Me.AxGridInfo1.BackColor = System.Drawing.Color.White
        Me.AxGridInfo1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AxGridInfo1.Grid = Me.Grd
        Me.AxGridInfo1.Location = New System.Drawing.Point(0, 423)
        Me.AxGridInfo1.Name = "AxGridInfo1"
        Me.AxGridInfo1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.AxGridInfo1.Size = New System.Drawing.Size(427, 18)
        Me.AxGridInfo1.TabIndex = 282
        Me.AxGridInfo1.ViewHidden = True
        Me.AxGridInfo1.ViewSelected = True
        Me.AxGridInfo1.ViewTimer = False
        Me.AxGridInfo1.ViewTotal = True
        Me.AxGridInfo1.ViewVisible = True
        '
        'Grd
        '
        Me.Grd.AddButtonText = "Nová položka"
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.Grd, "mnPopUp")
        Me.Grd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd.Location = New System.Drawing.Point(0, 71)
        Me.Grd.Name = "Grd"
        Me.Grd.NoItemsLabel = "Žádné položky ke zobrazení"
        Me.Grd.Size = New System.Drawing.Size(427, 352)
        Me.Grd.StyleSetName = "gridstyle1"
        Me.Grd.TabIndex = 279
        Me.Grd.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.Grd.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChangeOrLostFocus
        Me.Grd.ViewAddButton = False
        '
        'ImgMinus
        '
        Me.ImgMinus.Image = CType(resources.GetObject("ImgMinus.Image"), System.Drawing.Image)
        Me.ImgMinus.Location = New System.Drawing.Point(246, 278)
        Me.ImgMinus.Name = "ImgMinus"
        Me.ImgMinus.Size = New System.Drawing.Size(24, 18)
        Me.ImgMinus.TabIndex = 285
        Me.ImgMinus.TabStop = False
        Me.ImgMinus.Visible = False
        '
        'ImgPlus
        '
        Me.ImgPlus.Image = CType(resources.GetObject("ImgPlus.Image"), System.Drawing.Image)
        Me.ImgPlus.Location = New System.Drawing.Point(212, 276)
        Me.ImgPlus.Name = "ImgPlus"
        Me.ImgPlus.Size = New System.Drawing.Size(28, 20)
        Me.ImgPlus.TabIndex = 284
        Me.ImgPlus.TabStop = False
        Me.ImgPlus.Visible = False
        '
        'ImgActive
        '
        Me.ImgActive.Image = CType(resources.GetObject("ImgActive.Image"), System.Drawing.Image)
        Me.ImgActive.Location = New System.Drawing.Point(196, 140)
        Me.ImgActive.Name = "ImgActive"
        Me.ImgActive.Size = New System.Drawing.Size(82, 40)
        Me.ImgActive.TabIndex = 287
        Me.ImgActive.TabStop = False
        Me.ImgActive.Visible = False
        '
        'ImgArchived
        '
        Me.ImgArchived.Image = CType(resources.GetObject("ImgArchived.Image"), System.Drawing.Image)
        Me.ImgArchived.Location = New System.Drawing.Point(206, 190)
        Me.ImgArchived.Name = "ImgArchived"
        Me.ImgArchived.Size = New System.Drawing.Size(34, 20)
        Me.ImgArchived.TabIndex = 288
        Me.ImgArchived.TabStop = False
        Me.ImgArchived.Visible = False
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, PopupMenuTool1, ButtonTool5, StateButtonTool1})
        UltraToolbar1.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Appearance1.Image = My.Resources._New
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool6.SharedPropsInternal.Caption = "Nový"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:2098#>"
        Appearance2.Image = My.Resources.Edit
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool7.SharedPropsInternal.Caption = "Otevřít"
        ButtonTool7.SharedPropsInternal.Tag = "<LS:2099#>"
        Appearance3.Image = My.Resources.Delete
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool8.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool8.SharedPropsInternal.Tag = "<LS:2100#>"
        Appearance4.Image = My.Resources.Save_Move_Up
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool9.SharedPropsInternal.Caption = "Export"
        ButtonTool9.SharedPropsInternal.Tag = "<LS:2101#>"
        PopupMenuTool2.SharedPropsInternal.Caption = "mnPopUp"
        PopupMenuTool2.SharedPropsInternal.Visible = False
        ButtonTool11.InstanceProps.IsFirstInGroup = True
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14})
        Appearance5.Image = My.Resources.Refresh_16
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool15.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool15.SharedPropsInternal.Tag = "<LS:2102#>"
        StateButtonTool2.SharedPropsInternal.Caption = "Zobrazit archivované"
        StateButtonTool2.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        StateButtonTool2.ToolbarDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonToolbarDisplayStyle.Glyph
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, PopupMenuTool2, ButtonTool15, StateButtonTool2})
        '
        '_Synaptic_Uzivatele_Toolbars_Dock_Area_Left
        '
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.Name = "_Synaptic_Uzivatele_Toolbars_Dock_Area_Left"
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 441)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Toolbars_Dock_Area_Right
        '
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(669, 0)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.Name = "_Synaptic_Uzivatele_Toolbars_Dock_Area_Right"
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 441)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Toolbars_Dock_Area_Top
        '
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.Name = "_Synaptic_Uzivatele_Toolbars_Dock_Area_Top"
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(669, 0)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom
        '
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(229, 229, 215)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 441)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.Name = "_Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom"
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(669, 28)
        Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'AxFindBar1
        '
        Me.AxFindBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.AxFindBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxFindBar1.DockControl = Nothing
        Me.AxFindBar1.FilterDate = False
        Me.AxFindBar1.FilterDateCheckVisible = False
        Me.AxFindBar1.FilterDateFrom = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateTo = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.FilterDateVisible = False
        Me.AxFindBar1.FilterValue = False
        Me.AxFindBar1.FilterValueFrom = 0R
        Me.AxFindBar1.FilterValueTo = 0R
        Me.AxFindBar1.FilterValueVisible = False
        Me.AxFindBar1.FindButtonCaption = "Hledat"
        Me.AxFindBar1.FindButtonVisible = False
        Me.AxFindBar1.FindedText = " "
        Me.AxFindBar1.FindVisible = False
        Me.AxFindBar1.Grid = Nothing
        Me.AxFindBar1.GridDesignerVisible = True
        Me.AxFindBar1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.AxFindBar1.HiddenColumns = " "
        Me.AxFindBar1.Location = New System.Drawing.Point(0, 45)
        Me.AxFindBar1.Name = "AxFindBar1"
        Me.AxFindBar1.Size = New System.Drawing.Size(427, 26)
        Me.AxFindBar1.SwitchDateButtonVisible = False
        Me.AxFindBar1.TabIndex = 283
        Me.AxFindBar1.TOPValue = AXFindBar.TopSelectEnum.Top_5000
        Me.AxFindBar1.UCTCtvrtleti = 1
        Me.AxFindBar1.UCTCtvrtletiChecked = False
        Me.AxFindBar1.UCTCtvrtletiCheckVisible = False
        Me.AxFindBar1.UCTCtvrtletiVisible = False
        Me.AxFindBar1.UCTDatum = New Date(2003, 10, 11, 0, 0, 0, 0)
        Me.AxFindBar1.UCTDatumVisible = False
        Me.AxFindBar1.UCTMesic = 8
        Me.AxFindBar1.UCTMesicChecked = False
        Me.AxFindBar1.UCTMesicCheckVisible = False
        Me.AxFindBar1.UCTMesicVisible = False
        Me.AxFindBar1.UCTRok = 2007
        Me.AxFindBar1.UCTRokChecked = False
        Me.AxFindBar1.UCTRokCheckVisible = False
        Me.AxFindBar1.UCTRokVisible = False
        Me.AxFindBar1.ViewTOPSelect = False
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Uživatelé"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Seznam uživatelů systému"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Casual_Blue_Male1
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(669, 45)
        Me.IxlezaCaption1.StartDateRange = IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 298
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = True
        Me.IxlezaCaption1.ViewSearchOptions = True
        '
        'UltraSplitter1
        '
        Me.UltraSplitter1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraSplitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraSplitter1.Location = New System.Drawing.Point(427, 45)
        Me.UltraSplitter1.Name = "UltraSplitter1"
        Me.UltraSplitter1.RestoreExtent = 100
        Me.UltraSplitter1.Size = New System.Drawing.Size(10, 396)
        Me.UltraSplitter1.TabIndex = 395
        Me.UltraSplitter1.Visible = False
        '
        'ubUser
        '
        Me.ubUser.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.Gainsboro
        Appearance6.BackColor2 = System.Drawing.Color.White
        Me.ubUser.Appearance = Appearance6
        Me.ubUser.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ubUser.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.ubUser.Dock = System.Windows.Forms.DockStyle.Right
        UltraExplorerBarItem1.Key = "Jmeno"
        Appearance7.FontData.BoldAsString = "True"
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance7
        UltraExplorerBarItem1.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        UltraExplorerBarItem1.Text = "Jan Novák"
        UltraExplorerBarItem2.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem2.Text = "New Item"
        UltraExplorerBarItem3.Key = "Provereni"
        UltraExplorerBarItem3.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        UltraExplorerBarItem3.Text = "Základní prověření"
        UltraExplorerBarItem4.Key = "Status"
        UltraExplorerBarItem4.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Label
        UltraExplorerBarItem4.Text = "Aktivní"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4})
        UltraExplorerBarGroup1.ItemSettings.Indent = -15
        UltraExplorerBarGroup1.Text = "Vybraný uživatel"
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup2.Settings.ContainerHeight = 170
        UltraExplorerBarGroup2.Settings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        UltraExplorerBarGroup2.Text = "Další možnosti"
        Me.ubUser.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2})
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.BackColor2 = System.Drawing.Color.Transparent
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.ubUser.GroupSettings.AppearancesSmall.ItemAreaAppearance = Appearance8
        Appearance9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ubUser.ItemSettings.AppearancesSmall.ActiveAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ubUser.ItemSettings.AppearancesSmall.Appearance = Appearance10
        Appearance11.FontData.UnderlineAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ubUser.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance11
        Me.ubUser.ItemSettings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.[False]
        Me.ubUser.Location = New System.Drawing.Point(437, 45)
        Me.ubUser.Name = "ubUser"
        Me.ubUser.Size = New System.Drawing.Size(232, 396)
        Me.ubUser.TabIndex = 394
        Me.ubUser.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.ubUser.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XPExplorerBar
        Me.ubUser.Visible = False
        '
        'sctlUzivatele
        '
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.ImgArchived)
        Me.Controls.Add(Me.ImgActive)
        Me.Controls.Add(Me.AxGridInfo1)
        Me.Controls.Add(Me.AxFindBar1)
        Me.Controls.Add(Me.ImgMinus)
        Me.Controls.Add(Me.ImgPlus)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.UltraSplitter1)
        Me.Controls.Add(Me.ubUser)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom)
        Me.Name = "sctlUzivatele"
        Me.Size = New System.Drawing.Size(669, 469)
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl1.PerformLayout()
        CType(Me.cboUcty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.img_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgArchived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ubUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ubUser.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents img_Info As System.Windows.Forms.PictureBox
    Friend WithEvents AxGridInfo1 As AXGridInfo
    Public WithEvents Grd As Core.IxleZaGrid
    Friend WithEvents ImgMinus As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlus As System.Windows.Forms.PictureBox
    Friend WithEvents ImgActive As System.Windows.Forms.PictureBox
    Friend WithEvents ImgArchived As System.Windows.Forms.PictureBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Synaptic_Uzivatele_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Synaptic_Uzivatele_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents AxFindBar1 As AXFindBar
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents ubUser As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents btnPrava As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnKarty As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnModuly As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHesla As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboUcty As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
