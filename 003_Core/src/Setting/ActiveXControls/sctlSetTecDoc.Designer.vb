Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetTecDoc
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sctlSetTecDoc))
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtEshopURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.chkTecDocAddIP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUseTecdocInsideIS = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtCountryGroup = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCountry = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLang = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtProvider = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1_Fill_Panel = New System.Windows.Forms.Panel
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.chkUseBrandsFilter = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnVyrobciUpdate = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCustomURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.txtEshopURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTecDocAddIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseTecdocInsideIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountryGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel1_Fill_Panel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseBrandsFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.txtCustomURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.txtCustomURL)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.txtEshopURL)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.chkTecDocAddIP)
        Me.UltraGroupBox2.Controls.Add(Me.chkUseTecdocInsideIS)
        Me.UltraGroupBox2.Controls.Add(Me.txtCountryGroup)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox2.Controls.Add(Me.txtCountry)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.txtLang)
        Me.UltraGroupBox2.Controls.Add(Me.txtProvider)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(9, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(351, 241)
        Me.UltraGroupBox2.TabIndex = 138
        Me.UltraGroupBox2.Tag = "<LS:1821#>"
        Me.UltraGroupBox2.Text = "Nastavení TecDoc"
        '
        'txtEshopURL
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.txtEshopURL.Appearance = Appearance1
        Me.txtEshopURL.Location = New System.Drawing.Point(103, 202)
        Me.txtEshopURL.Name = "txtEshopURL"
        Me.txtEshopURL.Size = New System.Drawing.Size(193, 21)
        Me.txtEshopURL.TabIndex = 136
        '
        'UltraLabel4
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance7
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 202)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(79, 25)
        Me.UltraLabel4.TabIndex = 135
        Me.UltraLabel4.Text = "Eshop URL :"
        '
        'chkTecDocAddIP
        '
        Me.chkTecDocAddIP.Location = New System.Drawing.Point(18, 176)
        Me.chkTecDocAddIP.Name = "chkTecDocAddIP"
        Me.chkTecDocAddIP.Size = New System.Drawing.Size(278, 20)
        Me.chkTecDocAddIP.TabIndex = 134
        Me.chkTecDocAddIP.Text = "Aktivovat přístup prostřednictvím eshopu"
        '
        'chkUseTecdocInsideIS
        '
        Me.chkUseTecdocInsideIS.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkUseTecdocInsideIS.Location = New System.Drawing.Point(3, 16)
        Me.chkUseTecdocInsideIS.Name = "chkUseTecdocInsideIS"
        Me.chkUseTecdocInsideIS.Size = New System.Drawing.Size(345, 20)
        Me.chkUseTecdocInsideIS.TabIndex = 133
        Me.chkUseTecdocInsideIS.Tag = "<LS:1822#>"
        Me.chkUseTecdocInsideIS.Text = "Používat TecDoc v prostředí IS Ixleza .NET"
        '
        'txtCountryGroup
        '
        Appearance83.TextHAlignAsString = "Right"
        Me.txtCountryGroup.Appearance = Appearance83
        Me.txtCountryGroup.Location = New System.Drawing.Point(103, 122)
        Me.txtCountryGroup.Name = "txtCountryGroup"
        Me.txtCountryGroup.Size = New System.Drawing.Size(193, 21)
        Me.txtCountryGroup.TabIndex = 132
        '
        'UltraLabel1
        '
        Appearance84.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance84
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 122)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(79, 25)
        Me.UltraLabel1.TabIndex = 131
        Me.UltraLabel1.Text = "Country group:"
        '
        'txtCountry
        '
        Appearance85.TextHAlignAsString = "Right"
        Me.txtCountry.Appearance = Appearance85
        Me.txtCountry.Location = New System.Drawing.Point(103, 95)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(193, 21)
        Me.txtCountry.TabIndex = 130
        '
        'UltraLabel6
        '
        Appearance86.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance86
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 95)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(79, 25)
        Me.UltraLabel6.TabIndex = 124
        Me.UltraLabel6.Text = "Country :"
        '
        'txtLang
        '
        Appearance87.TextHAlignAsString = "Right"
        Me.txtLang.Appearance = Appearance87
        Me.txtLang.Location = New System.Drawing.Point(103, 68)
        Me.txtLang.Name = "txtLang"
        Me.txtLang.Size = New System.Drawing.Size(193, 21)
        Me.txtLang.TabIndex = 119
        '
        'txtProvider
        '
        Appearance88.TextHAlignAsString = "Right"
        Me.txtProvider.Appearance = Appearance88
        Me.txtProvider.Location = New System.Drawing.Point(103, 40)
        Me.txtProvider.Name = "txtProvider"
        Me.txtProvider.Size = New System.Drawing.Size(193, 21)
        Me.txtProvider.TabIndex = 118
        '
        'UltraLabel3
        '
        Appearance89.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance89
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 71)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(79, 23)
        Me.UltraLabel3.TabIndex = 116
        Me.UltraLabel3.Text = "Lang :"
        '
        'UltraLabel2
        '
        Appearance90.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance90
        Me.UltraLabel2.Location = New System.Drawing.Point(18, 45)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(79, 23)
        Me.UltraLabel2.TabIndex = 115
        Me.UltraLabel2.Text = "Provider :"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.Panel1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(12, 319)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(620, 321)
        Me.UltraGroupBox1.TabIndex = 139
        Me.UltraGroupBox1.Tag = "<LS:1826#>"
        Me.UltraGroupBox1.Text = "Omezené hledání v katologu dle výrobců"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(614, 302)
        Me.Panel1.TabIndex = 0
        '
        'Panel1_Fill_Panel
        '
        Me.Panel1_Fill_Panel.Controls.Add(Me.grd)
        Me.Panel1_Fill_Panel.Controls.Add(Me.chkUseBrandsFilter)
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(614, 274)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        'grd
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grd, "PopupMenuTool1")
        Appearance78.BackColor = System.Drawing.SystemColors.Window
        Appearance78.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grd.DisplayLayout.Appearance = Appearance78
        Me.grd.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.grd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance79.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance79.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance79.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance79.BorderColor = System.Drawing.SystemColors.Window
        Me.grd.DisplayLayout.GroupByBox.Appearance = Appearance79
        Appearance80.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grd.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance80
        Me.grd.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grd.DisplayLayout.GroupByBox.Hidden = True
        Appearance81.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance81.BackColor2 = System.Drawing.SystemColors.Control
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance81.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grd.DisplayLayout.GroupByBox.PromptAppearance = Appearance81
        Me.grd.DisplayLayout.MaxColScrollRegions = 1
        Me.grd.DisplayLayout.MaxRowScrollRegions = 1
        Appearance91.BackColor = System.Drawing.SystemColors.Window
        Appearance91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grd.DisplayLayout.Override.ActiveCellAppearance = Appearance91
        Appearance92.BackColor = System.Drawing.SystemColors.Highlight
        Appearance92.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.DisplayLayout.Override.ActiveRowAppearance = Appearance92
        Me.grd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance93.BackColor = System.Drawing.SystemColors.Window
        Me.grd.DisplayLayout.Override.CardAreaAppearance = Appearance93
        Appearance94.BorderColor = System.Drawing.Color.Silver
        Appearance94.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grd.DisplayLayout.Override.CellAppearance = Appearance94
        Me.grd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grd.DisplayLayout.Override.CellPadding = 0
        Appearance95.BackColor = System.Drawing.SystemColors.Control
        Appearance95.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance95.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance95.BorderColor = System.Drawing.SystemColors.Window
        Me.grd.DisplayLayout.Override.GroupByRowAppearance = Appearance95
        Appearance96.TextHAlignAsString = "Left"
        Me.grd.DisplayLayout.Override.HeaderAppearance = Appearance96
        Me.grd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance97.BackColor = System.Drawing.SystemColors.Window
        Appearance97.BorderColor = System.Drawing.Color.Silver
        Me.grd.DisplayLayout.Override.RowAppearance = Appearance97
        Me.grd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance98.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grd.DisplayLayout.Override.TemplateAddRowAppearance = Appearance98
        Me.grd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grd.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grd.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 20)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(614, 254)
        Me.grd.TabIndex = 0
        Me.grd.Text = "UltraGrid1"
        '
        'chkUseBrandsFilter
        '
        Me.chkUseBrandsFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkUseBrandsFilter.Location = New System.Drawing.Point(0, 0)
        Me.chkUseBrandsFilter.Name = "chkUseBrandsFilter"
        Me.chkUseBrandsFilter.Size = New System.Drawing.Size(614, 20)
        Me.chkUseBrandsFilter.TabIndex = 1
        Me.chkUseBrandsFilter.Tag = "<LS:1827#>"
        Me.chkUseBrandsFilter.Text = "Používat omezení dle výrobců. ( Jeli toto nastavení vypnuto, budou vyhledáváni vš" & _
            "ichni výrobci )"
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 274)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel1
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        ButtonTool4.SharedPropsInternal.Caption = "Přidat "
        ButtonTool4.SharedPropsInternal.Tag = "<LS:1828#>"
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance20
        ButtonTool5.SharedPropsInternal.Caption = "Odstranit"
        ButtonTool5.SharedPropsInternal.Tag = "<LS:1829#>"
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance21
        ButtonTool6.SharedPropsInternal.Caption = "Aktualizovat"
        ButtonTool6.SharedPropsInternal.Tag = "<LS:1830#>"
        PopupMenuTool1.SharedPropsInternal.Caption = "PopupMenuTool1"
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, ButtonTool6, PopupMenuTool1})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(614, 0)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 274)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(614, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 274)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(614, 28)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.btnVyrobciUpdate)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(366, 12)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(263, 215)
        Me.UltraGroupBox3.TabIndex = 139
        Me.UltraGroupBox3.Tag = "<LS:1823#>"
        Me.UltraGroupBox3.Text = "Výrobci automobilů"
        '
        'btnVyrobciUpdate
        '
        Appearance100.Image = Global.Core.My.Resources.Resources.DataContainer_MoveNextHS
        Me.btnVyrobciUpdate.Appearance = Appearance100
        Me.btnVyrobciUpdate.Location = New System.Drawing.Point(53, 80)
        Me.btnVyrobciUpdate.Name = "btnVyrobciUpdate"
        Me.btnVyrobciUpdate.Size = New System.Drawing.Size(142, 23)
        Me.btnVyrobciUpdate.TabIndex = 116
        Me.btnVyrobciUpdate.Tag = "<LS:1825#>"
        Me.btnVyrobciUpdate.Text = "Spustit aktualizaci"
        '
        'UltraLabel8
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance2
        Me.UltraLabel8.Location = New System.Drawing.Point(18, 35)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(251, 23)
        Me.UltraLabel8.TabIndex = 115
        Me.UltraLabel8.Tag = "<LS:1824#>"
        Me.UltraLabel8.Text = "Provede online aktualizaci záznámů v databázi"
        '
        'txtCustomURL
        '
        Appearance101.TextHAlignAsString = "Right"
        Me.txtCustomURL.Appearance = Appearance101
        Me.txtCustomURL.Location = New System.Drawing.Point(103, 149)
        Me.txtCustomURL.Name = "txtCustomURL"
        Me.txtCustomURL.Size = New System.Drawing.Size(193, 21)
        Me.txtCustomURL.TabIndex = 138
        '
        'UltraLabel5
        '
        Appearance102.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance102
        Me.UltraLabel5.Location = New System.Drawing.Point(18, 149)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(79, 25)
        Me.UltraLabel5.TabIndex = 137
        Me.UltraLabel5.Text = "Cutom URL"
        '
        'sctlSetTecDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.UltraGroupBox3)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.UltraGroupBox2)
        Me.Name = "sctlSetTecDoc"
        Me.Size = New System.Drawing.Size(1146, 719)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.txtEshopURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTecDocAddIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseTecdocInsideIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountryGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1_Fill_Panel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseBrandsFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.txtCustomURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtCountry As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLang As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtProvider As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCountryGroup As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkUseBrandsFilter As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel1_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnVyrobciUpdate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseTecdocInsideIS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtEshopURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkTecDocAddIP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtCustomURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
