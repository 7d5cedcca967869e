Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetZpetneListy
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlSetZpetneListy))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Menu")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Menu")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Aktualizovat")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnCisDuvodVraceni = New Infragistics.Win.Misc.UltraButton()
        Me.CboDuvodVraceni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkVyhodnotitAutomaticky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblNC = New Infragistics.Win.Misc.UltraLabel()
        Me.cboRefCena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.btnPravidla = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.IxleZaGrid1 = New IxleZaGrid()
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.CboDuvodVraceni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVyhodnotitAutomaticky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRefCena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel1_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel1_Fill_Panel.SuspendLayout()
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.BtnCisDuvodVraceni)
        Me.UltraTabPageControl6.Controls.Add(Me.CboDuvodVraceni)
        Me.UltraTabPageControl6.Controls.Add(Me.Label2)
        Me.UltraTabPageControl6.Controls.Add(Me.chkVyhodnotitAutomaticky)
        Me.UltraTabPageControl6.Controls.Add(Me.lblNC)
        Me.UltraTabPageControl6.Controls.Add(Me.cboRefCena)
        Me.UltraTabPageControl6.Controls.Add(Me.btnPravidla)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(674, 351)
        '
        'BtnCisDuvodVraceni
        '
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnCisDuvodVraceni.Appearance = Appearance1
        Me.BtnCisDuvodVraceni.ForeColor = System.Drawing.Color.Black
        Me.BtnCisDuvodVraceni.Location = New System.Drawing.Point(462, 151)
        Me.BtnCisDuvodVraceni.Name = "BtnCisDuvodVraceni"
        Me.BtnCisDuvodVraceni.ShowFocusRect = False
        Me.BtnCisDuvodVraceni.ShowOutline = False
        Me.BtnCisDuvodVraceni.Size = New System.Drawing.Size(173, 32)
        Me.BtnCisDuvodVraceni.TabIndex = 537
        Me.BtnCisDuvodVraceni.TabStop = False
        Me.BtnCisDuvodVraceni.Text = "Nastavení důvodů vrácení"
        Me.BtnCisDuvodVraceni.Visible = False
        '
        'CboDuvodVraceni
        '
        Me.CboDuvodVraceni.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Optimized
        Me.CboDuvodVraceni.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboDuvodVraceni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CboDuvodVraceni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboDuvodVraceni.Location = New System.Drawing.Point(269, 126)
        Me.CboDuvodVraceni.Name = "CboDuvodVraceni"
        Me.CboDuvodVraceni.Size = New System.Drawing.Size(366, 19)
        Me.CboDuvodVraceni.TabIndex = 535
        '
        'Label2
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance2
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(260, 20)
        Me.Label2.TabIndex = 536
        Me.Label2.Tag = ""
        Me.Label2.Text = "Důvod vrácení při automatickém vyhodnocení:"
        '
        'chkVyhodnotitAutomaticky
        '
        Me.chkVyhodnotitAutomaticky.Location = New System.Drawing.Point(269, 101)
        Me.chkVyhodnotitAutomaticky.Name = "chkVyhodnotitAutomaticky"
        Me.chkVyhodnotitAutomaticky.Size = New System.Drawing.Size(366, 20)
        Me.chkVyhodnotitAutomaticky.TabIndex = 534
        Me.chkVyhodnotitAutomaticky.Text = "Při zavádění položky vyhodnotit automaticky"
        '
        'lblNC
        '
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblNC.Appearance = Appearance3
        Me.lblNC.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNC.Location = New System.Drawing.Point(3, 7)
        Me.lblNC.Name = "lblNC"
        Me.lblNC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNC.Size = New System.Drawing.Size(260, 19)
        Me.lblNC.TabIndex = 533
        Me.lblNC.Tag = ""
        Me.lblNC.Text = "Pravidlo (RC) pro výpočet ceny při odkupu zboží:"
        '
        'cboRefCena
        '
        Me.cboRefCena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboRefCena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.cboRefCena.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.WindowsVista
        Me.cboRefCena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboRefCena.Location = New System.Drawing.Point(269, 7)
        Me.cboRefCena.Name = "cboRefCena"
        Me.cboRefCena.Size = New System.Drawing.Size(366, 19)
        Me.cboRefCena.TabIndex = 531
        Me.cboRefCena.TabStop = False
        Me.cboRefCena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPravidla
        '
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        Me.btnPravidla.Appearance = Appearance4
        Me.btnPravidla.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPravidla.Location = New System.Drawing.Point(462, 32)
        Me.btnPravidla.Name = "btnPravidla"
        Me.btnPravidla.Size = New System.Drawing.Size(173, 32)
        Me.btnPravidla.TabIndex = 532
        Me.btnPravidla.TabStop = False
        Me.btnPravidla.Tag = ""
        Me.btnPravidla.Text = "Nastavení pravidel RC"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(674, 351)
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
        Me.Panel1.Size = New System.Drawing.Size(674, 351)
        Me.Panel1.TabIndex = 535
        '
        'Panel1_Fill_Panel
        '
        '
        'Panel1_Fill_Panel.ClientArea
        '
        Me.Panel1_Fill_Panel.ClientArea.Controls.Add(Me.IxleZaGrid1)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 27)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(674, 324)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'IxleZaGrid1
        '
        Me.IxleZaGrid1.AddButtonText = "Nová položka"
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
        Me.IxleZaGrid1.ProgressIndicator = IxleZaGrid.ProgressIndicatorType._Mini
        Me.IxleZaGrid1.SetDataReadOnly = True
        Me.IxleZaGrid1.Size = New System.Drawing.Size(674, 324)
        Me.IxleZaGrid1.StyleSetName = "gridstyle1"
        Me.IxleZaGrid1.TabIndex = 534
        Me.IxleZaGrid1.Text = "IxleZaGrid1"
        Me.IxleZaGrid1.ViewAddButton = False
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 324)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance5.Image = My.Resources._New
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool5.SharedPropsInternal.Caption = "Přidat"
        Appearance6.Image = My.Resources.Edit
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool6.SharedPropsInternal.Caption = "Upravit"
        Appearance7.Image = My.Resources.close_16_a
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool7.SharedPropsInternal.Caption = "Odstranit"
        Appearance8.Image = My.Resources.Refresh_16
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool8.SharedPropsInternal.Caption = "Aktualizovat"
        Appearance9.Image = My.Resources.Save_Move_Up
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool9.SharedPropsInternal.Caption = "Export"
        PopupMenuTool2.SharedPropsInternal.Caption = "Možnosti"
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        ButtonTool14.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, PopupMenuTool2})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(674, 27)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 324)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 351)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(674, 0)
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
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(674, 27)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(674, 351)
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithGlassTop50
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance12
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl8)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tbPhones_Customer.Size = New System.Drawing.Size(676, 386)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance13.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance13
        Me.tbPhones_Customer.TabIndex = 536
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab1.Key = "HomePage"
        UltraTab1.TabPage = Me.UltraTabPageControl6
        UltraTab1.Text = "Obecné"
        UltraTab2.Key = "Manager"
        UltraTab2.TabPage = Me.UltraTabPageControl8
        UltraTab2.Text = "Zobrazení informací"
        UltraTab3.TabPage = Me.UltraTabSharedControlsPage4
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(674, 351)
        '
        'sctlSetZpetneListy
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tbPhones_Customer)
        Me.Name = "sctlSetZpetneListy"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(686, 396)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.CboDuvodVraceni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVyhodnotitAutomaticky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRefCena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ResumeLayout(False)
        CType(Me.IxleZaGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboRefCena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnPravidla As Infragistics.Win.Misc.UltraButton
    Public WithEvents lblNC As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IxleZaGrid1 As IxleZaGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Panel1_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkVyhodnotitAutomaticky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnCisDuvodVraceni As Infragistics.Win.Misc.UltraButton
    Public WithEvents CboDuvodVraceni As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
End Class
End Namespace
