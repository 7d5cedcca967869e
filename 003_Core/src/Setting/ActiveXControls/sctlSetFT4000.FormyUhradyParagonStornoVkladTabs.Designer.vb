Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'POZOR: Následující procedura je vyžadována pro Návrháře Windows Forms.
    'Pro úpravu pomocí Návrháře Windows Forms ji lze použít.  Neupravujte ji
    'pomocí editoru kódu.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'chkShowPL10
        '
        Me.chkShowPL10.Location = New System.Drawing.Point(167, 353)
        Me.chkShowPL10.Name = "chkShowPL10"
        Me.chkShowPL10.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPL10.TabIndex = 51
        Me.chkShowPL10.Text = "Zobrazovat "
        '
        'chkShowPL9
        '
        Me.chkShowPL9.AutoSize = True
        Me.chkShowPL9.Location = New System.Drawing.Point(167, 322)
        Me.chkShowPL9.Name = "chkShowPL9"
        Me.chkShowPL9.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPL9.TabIndex = 50
        Me.chkShowPL9.Text = "Zobrazovat "
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(1117, 738)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1117, 738)
        Me.Panel4.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.grdFormaUhrady)
        Me.Panel9.Controls.Add(Me._Panel9_Toolbars_Dock_Area_Left)
        Me.Panel9.Controls.Add(Me._Panel9_Toolbars_Dock_Area_Right)
        Me.Panel9.Controls.Add(Me._Panel9_Toolbars_Dock_Area_Top)
        Me.Panel9.Controls.Add(Me._Panel9_Toolbars_Dock_Area_Bottom)
        Me.Panel9.Location = New System.Drawing.Point(31, 31)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(574, 341)
        Me.Panel9.TabIndex = 1
        '
        'grdFormaUhrady
        '
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.grdFormaUhrady, "PopupMenuTool1")
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grdFormaUhrady.DisplayLayout.Appearance = Appearance1
        Me.grdFormaUhrady.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdFormaUhrady.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.grdFormaUhrady.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdFormaUhrady.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.grdFormaUhrady.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdFormaUhrady.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.grdFormaUhrady.DisplayLayout.MaxColScrollRegions = 1
        Me.grdFormaUhrady.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdFormaUhrady.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFormaUhrady.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.grdFormaUhrady.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdFormaUhrady.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.grdFormaUhrady.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdFormaUhrady.DisplayLayout.Override.CellAppearance = Appearance8
        Me.grdFormaUhrady.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdFormaUhrady.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.grdFormaUhrady.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.grdFormaUhrady.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.grdFormaUhrady.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdFormaUhrady.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.grdFormaUhrady.DisplayLayout.Override.RowAppearance = Appearance13
        Me.grdFormaUhrady.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdFormaUhrady.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.grdFormaUhrady.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdFormaUhrady.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdFormaUhrady.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdFormaUhrady.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFormaUhrady.Location = New System.Drawing.Point(0, 0)
        Me.grdFormaUhrady.Name = "grdFormaUhrady"
        Me.grdFormaUhrady.Size = New System.Drawing.Size(574, 313)
        Me.grdFormaUhrady.TabIndex = 0
        Me.grdFormaUhrady.Text = "UltraGrid1"
        '
        '_Panel9_Toolbars_Dock_Area_Left
        '
        Me._Panel9_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel9_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel9_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel9_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel9_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel9_Toolbars_Dock_Area_Left.Name = "_Panel9_Toolbars_Dock_Area_Left"
        Me._Panel9_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 313)
        Me._Panel9_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel9
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13})
        UltraToolbar1.Text = "UltraToolbar1"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        Appearance11.Image = My.Resources.Resources.Edit
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool10.SharedPropsInternal.Caption = "Upravit"
        Appearance12.Image = My.Resources.Resources.Refresh_16
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool3.SharedPropsInternal.Caption = "Aktualizovat"
        PopupMenuTool1.SharedPropsInternal.Caption = "PopupMenuTool1"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool10, ButtonTool3, PopupMenuTool1})
        '
        '_Panel9_Toolbars_Dock_Area_Right
        '
        Me._Panel9_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel9_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel9_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel9_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel9_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(574, 0)
        Me._Panel9_Toolbars_Dock_Area_Right.Name = "_Panel9_Toolbars_Dock_Area_Right"
        Me._Panel9_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 313)
        Me._Panel9_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel9_Toolbars_Dock_Area_Top
        '
        Me._Panel9_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel9_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel9_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel9_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel9_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel9_Toolbars_Dock_Area_Top.Name = "_Panel9_Toolbars_Dock_Area_Top"
        Me._Panel9_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(574, 0)
        Me._Panel9_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel9_Toolbars_Dock_Area_Bottom
        '
        Me._Panel9_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel9_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(215, Byte), Integer))
        Me._Panel9_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel9_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel9_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 313)
        Me._Panel9_Toolbars_Dock_Area_Bottom.Name = "_Panel9_Toolbars_Dock_Area_Bottom"
        Me._Panel9_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(574, 28)
        Me._Panel9_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GroupBox3)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Controls.Add(Me.richZahlavi)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.richZapati)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl2.Controls.Add(Me.RichPolozky)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1117, 738)
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.mnZarovnatKusy)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.nmDelkaPolozky)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.nmZarovnavatCastky)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 111)
        Me.GroupBox3.TabIndex = 115
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ostatní nastavení"
        '
        'mnZarovnatKusy
        '
        Me.mnZarovnatKusy.Location = New System.Drawing.Point(192, 47)
        Me.mnZarovnatKusy.Name = "mnZarovnatKusy"
        Me.mnZarovnatKusy.Size = New System.Drawing.Size(65, 20)
        Me.mnZarovnatKusy.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Doplnit počet kusů na počet znaků :"
        '
        'nmDelkaPolozky
        '
        Me.nmDelkaPolozky.Location = New System.Drawing.Point(192, 75)
        Me.nmDelkaPolozky.Name = "nmDelkaPolozky"
        Me.nmDelkaPolozky.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozky.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Délka názvu položky :"
        '
        'nmZarovnavatCastky
        '
        Me.nmZarovnavatCastky.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastky.Name = "nmZarovnavatCastky"
        Me.nmZarovnavatCastky.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastky.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(157, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Doplnit částky na počet znaků :"
        '
        'UltraGroupBox1
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox1.Appearance = Appearance15
        Me.UltraGroupBox1.Controls.Add(Me.UltraTabControl2)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox1.TabIndex = 12
        Me.UltraGroupBox1.Text = "Legenda"
        Me.UltraGroupBox1.WrapText = False
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl60)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl2.TabIndex = 0
        UltraTab11.TabPage = Me.UltraTabPageControl5
        UltraTab11.Text = "Základní informace"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Odběratel"
        UltraTab22.TabPage = Me.UltraTabPageControl60
        UltraTab22.Text = "Položky"
        UltraTab9.TabPage = Me.UltraTabPageControl4
        UltraTab9.Text = "Souhrn DPH"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "Display"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab11, UltraTab5, UltraTab22, UltraTab9, UltraTab10})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(359, 356)
        '
        'richZahlavi
        '
        Me.richZahlavi.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlavi.Location = New System.Drawing.Point(8, 23)
        Me.richZahlavi.Name = "richZahlavi"
        Me.richZahlavi.Size = New System.Drawing.Size(511, 185)
        Me.richZahlavi.TabIndex = 11
        Me.richZahlavi.Text = ""
        Me.richZahlavi.WordWrap = False
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel1.TabIndex = 10
        Me.UltraLabel1.Text = "Záhlaví :"
        '
        'richZapati
        '
        Me.richZapati.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapati.Location = New System.Drawing.Point(8, 428)
        Me.richZapati.Name = "richZapati"
        Me.richZapati.Size = New System.Drawing.Size(511, 137)
        Me.richZapati.TabIndex = 9
        Me.richZapati.Text = ""
        Me.richZapati.WordWrap = False
        '
        'UltraLabel5
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel5.Appearance = Appearance17
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 408)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel5.TabIndex = 8
        Me.UltraLabel5.Text = "Zápatí :"
        '
        'RichPolozky
        '
        Me.RichPolozky.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichPolozky.Location = New System.Drawing.Point(8, 235)
        Me.RichPolozky.Name = "RichPolozky"
        Me.RichPolozky.Size = New System.Drawing.Size(511, 167)
        Me.RichPolozky.TabIndex = 3
        Me.RichPolozky.Text = ""
        Me.RichPolozky.WordWrap = False
        '
        'UltraLabel2
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel2.Appearance = Appearance18
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Položky :"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1117, 738)
        Me.Panel3.TabIndex = 116
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Controls.Add(Me.GroupBox18)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel75)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraGroupBox10)
        Me.UltraTabPageControl23.Controls.Add(Me.richZahlaviStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.richZapatiStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel71)
        Me.UltraTabPageControl23.Controls.Add(Me.richPolozkyStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel74)
        Me.UltraTabPageControl23.Controls.Add(Me.Panel5)
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(1117, 738)
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox18.Controls.Add(Me.nmZarovnatKusyStorno)
        Me.GroupBox18.Controls.Add(Me.Label2)
        Me.GroupBox18.Controls.Add(Me.nmDelkaPolozkyStorno)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.nmZarovnavatCastkyStorno)
        Me.GroupBox18.Controls.Add(Me.Label97)
        Me.GroupBox18.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(366, 111)
        Me.GroupBox18.TabIndex = 153
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Ostatní nastavení"
        '
        'nmZarovnatKusyStorno
        '
        Me.nmZarovnatKusyStorno.Location = New System.Drawing.Point(192, 47)
        Me.nmZarovnatKusyStorno.Name = "nmZarovnatKusyStorno"
        Me.nmZarovnatKusyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnatKusyStorno.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Doplnit počet kusů na počet znaků :"
        '
        'nmDelkaPolozkyStorno
        '
        Me.nmDelkaPolozkyStorno.Location = New System.Drawing.Point(192, 75)
        Me.nmDelkaPolozkyStorno.Name = "nmDelkaPolozkyStorno"
        Me.nmDelkaPolozkyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozkyStorno.TabIndex = 27
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(7, 80)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(112, 13)
        Me.Label96.TabIndex = 26
        Me.Label96.Text = "Délka názvu položky :"
        '
        'nmZarovnavatCastkyStorno
        '
        Me.nmZarovnavatCastkyStorno.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyStorno.Name = "nmZarovnavatCastkyStorno"
        Me.nmZarovnavatCastkyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyStorno.TabIndex = 25
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(7, 24)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(157, 13)
        Me.Label97.TabIndex = 23
        Me.Label97.Text = "Doplnit částky na počet znaků :"
        '
        'UltraLabel75
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel75.Appearance = Appearance19
        Me.UltraLabel75.AutoSize = True
        Me.UltraLabel75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel75.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel75.Name = "UltraLabel75"
        Me.UltraLabel75.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel75.TabIndex = 152
        Me.UltraLabel75.Text = "Záhlaví :"
        '
        'UltraGroupBox10
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox10.Appearance = Appearance20
        Me.UltraGroupBox10.Controls.Add(Me.UltraTabControl12)
        Me.UltraGroupBox10.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox10.Name = "UltraGroupBox10"
        Me.UltraGroupBox10.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox10.TabIndex = 144
        Me.UltraGroupBox10.Text = "Legenda"
        Me.UltraGroupBox10.WrapText = False
        '
        'UltraTabControl12
        '
        Me.UltraTabControl12.Controls.Add(Me.UltraTabSharedControlsPage14)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl42)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl47)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl48)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl49)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl61)
        Me.UltraTabControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl12.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl12.Name = "UltraTabControl12"
        Me.UltraTabControl12.SharedControlsPage = Me.UltraTabSharedControlsPage14
        Me.UltraTabControl12.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl12.TabIndex = 0
        UltraTab13.TabPage = Me.UltraTabPageControl48
        UltraTab13.Text = "Základní informace"
        UltraTab15.TabPage = Me.UltraTabPageControl42
        UltraTab15.Text = "Odběratel"
        UltraTab28.TabPage = Me.UltraTabPageControl61
        UltraTab28.Text = "Položky"
        UltraTab3.TabPage = Me.UltraTabPageControl47
        UltraTab3.Text = "Souhrn DPH"
        UltraTab24.TabPage = Me.UltraTabPageControl49
        UltraTab24.Text = "Display"
        Me.UltraTabControl12.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab13, UltraTab15, UltraTab28, UltraTab3, UltraTab24})
        '
        'UltraTabSharedControlsPage14
        '
        Me.UltraTabSharedControlsPage14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage14.Name = "UltraTabSharedControlsPage14"
        Me.UltraTabSharedControlsPage14.Size = New System.Drawing.Size(359, 356)
        '
        'richZahlaviStorno
        '
        Me.richZahlaviStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviStorno.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviStorno.Name = "richZahlaviStorno"
        Me.richZahlaviStorno.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviStorno.TabIndex = 143
        Me.richZahlaviStorno.Text = ""
        Me.richZahlaviStorno.WordWrap = False
        '
        'richZapatiStorno
        '
        Me.richZapatiStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiStorno.Location = New System.Drawing.Point(8, 428)
        Me.richZapatiStorno.Name = "richZapatiStorno"
        Me.richZapatiStorno.Size = New System.Drawing.Size(511, 137)
        Me.richZapatiStorno.TabIndex = 142
        Me.richZapatiStorno.Text = ""
        Me.richZapatiStorno.WordWrap = False
        '
        'UltraLabel71
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel71.Appearance = Appearance21
        Me.UltraLabel71.AutoSize = True
        Me.UltraLabel71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel71.Location = New System.Drawing.Point(8, 408)
        Me.UltraLabel71.Name = "UltraLabel71"
        Me.UltraLabel71.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel71.TabIndex = 141
        Me.UltraLabel71.Text = "Zápatí :"
        '
        'richPolozkyStorno
        '
        Me.richPolozkyStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richPolozkyStorno.Location = New System.Drawing.Point(8, 235)
        Me.richPolozkyStorno.Name = "richPolozkyStorno"
        Me.richPolozkyStorno.Size = New System.Drawing.Size(511, 167)
        Me.richPolozkyStorno.TabIndex = 137
        Me.richPolozkyStorno.Text = ""
        Me.richPolozkyStorno.WordWrap = False
        '
        'UltraLabel74
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel74.Appearance = Appearance22
        Me.UltraLabel74.AutoSize = True
        Me.UltraLabel74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel74.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel74.Name = "UltraLabel74"
        Me.UltraLabel74.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel74.TabIndex = 136
        Me.UltraLabel74.Text = "Položky :"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1117, 738)
        Me.Panel5.TabIndex = 154
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.GroupBox4)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl6.Controls.Add(Me.richZahlaviVklad)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl6.Controls.Add(Me.richZapatiVklad)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl6.Controls.Add(Me.Panel6)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1117, 738)
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.nmVkladDelkaUcelu)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.nmZarovnavatCastkyVklad)
        Me.GroupBox4.Controls.Add(Me.Label85)
        Me.GroupBox4.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(366, 85)
        Me.GroupBox4.TabIndex = 136
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ostatní nastavení"
        '
        'nmVkladDelkaUcelu
        '
        Me.nmVkladDelkaUcelu.Location = New System.Drawing.Point(192, 48)
        Me.nmVkladDelkaUcelu.Name = "nmVkladDelkaUcelu"
        Me.nmVkladDelkaUcelu.Size = New System.Drawing.Size(65, 20)
        Me.nmVkladDelkaUcelu.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Délka názvu účelu :"
        '
        'nmZarovnavatCastkyVklad
        '
        Me.nmZarovnavatCastkyVklad.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyVklad.Name = "nmZarovnavatCastkyVklad"
        Me.nmZarovnavatCastkyVklad.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyVklad.TabIndex = 25
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(7, 24)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(179, 13)
        Me.Label85.TabIndex = 23
        Me.Label85.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraGroupBox2
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox2.Appearance = Appearance23
        Me.UltraGroupBox2.Controls.Add(Me.UltraTabControl3)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox2.TabIndex = 128
        Me.UltraGroupBox2.Text = "Legenda"
        Me.UltraGroupBox2.WrapText = False
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl3.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl3.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl3.TabIndex = 0
        UltraTab2.TabPage = Me.UltraTabPageControl9
        UltraTab2.Text = "Základní informace"
        UltraTab4.TabPage = Me.UltraTabPageControl11
        UltraTab4.Text = "Display"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab4})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(359, 356)
        '
        'richZahlaviVklad
        '
        Me.richZahlaviVklad.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviVklad.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviVklad.Name = "richZahlaviVklad"
        Me.richZahlaviVklad.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviVklad.TabIndex = 127
        Me.richZahlaviVklad.Text = ""
        Me.richZahlaviVklad.WordWrap = False
        '
        'UltraLabel12
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel12.Appearance = Appearance24
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel12.TabIndex = 126
        Me.UltraLabel12.Text = "Záhlaví :"
        '
        'richZapatiVklad
        '
        Me.richZapatiVklad.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiVklad.Location = New System.Drawing.Point(8, 214)
        Me.richZapatiVklad.Name = "richZapatiVklad"
        Me.richZapatiVklad.Size = New System.Drawing.Size(511, 210)
        Me.richZapatiVklad.TabIndex = 125
        Me.richZapatiVklad.Text = ""
        Me.richZapatiVklad.WordWrap = False
        '
        'UltraLabel13
        '
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel13.Appearance = Appearance25
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 194)
        Me.UltraLabel13.Name = "UltraLabel13"
    End Sub
End Class
End Namespace
