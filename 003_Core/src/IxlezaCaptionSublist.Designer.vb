<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IxlezaCaptionSublist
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
        Dim UltraTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim UltraTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim UltraTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim UltraTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim UltraTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim UltraTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim UltraTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim UltraTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDateSelection")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastDay")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastWeek")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastMonth")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastQuarter")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastSixMonths")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LastYear")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromMonthStart")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FromYearStart")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("find")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("clear")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IxlezaCaptionSublist))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.pnSearchOptions = New Infragistics.Win.Misc.UltraPanel()
        Me.lstColumns = New Infragistics.Win.UltraWinListView.UltraListView()
        Me.UltraOptionSet1 = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.pn_search = New System.Windows.Forms.Panel()
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnSearchOptions_Separator = New Infragistics.Win.Misc.UltraPanel()
        Me.btnSearchOptions = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraPopupControlContainer1 = New Infragistics.Win.Misc.UltraPopupControlContainer(Me.components)
        Me.pnVzhled = New Infragistics.Win.Misc.UltraPanel()
        Me.CtlVzhled1 = New Core.ctlVzhled()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnSearchOptions.ClientArea.SuspendLayout()
        Me.pnSearchOptions.SuspendLayout()
        CType(Me.lstColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_search.SuspendLayout()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnSearchOptions_Separator.SuspendLayout()
        Me.pnVzhled.ClientArea.SuspendLayout()
        Me.pnVzhled.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraTool1.SharedPropsInternal.Caption = "Dnes"
        UltraTool3.SharedPropsInternal.Caption = "Poslední týden"
        UltraTool4.SharedPropsInternal.Caption = "Poslední měsíc"
        UltraTool6.SharedPropsInternal.Caption = "Poslední kvartál"
        UltraTool7.SharedPropsInternal.Caption = "Poslední půlrok"
        UltraTool8.SharedPropsInternal.Caption = "Poslední rok"
        UltraTool9.SharedPropsInternal.Caption = "Od začátku měsíce"
        UltraTool11.SharedPropsInternal.Caption = "Od začátku roku"
        PopupMenuTool1.SharedPropsInternal.Caption = "mnDateSelection"
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool5, ButtonTool6, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool1, ButtonTool4})
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {UltraTool1, UltraTool3, UltraTool4, UltraTool6, UltraTool7, UltraTool8, UltraTool9, UltraTool11, PopupMenuTool1})
        '
        'UltraPanel1
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Me.UltraPanel1.Appearance = Appearance27
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.Panel7)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(1039, 27)
        Me.UltraPanel1.TabIndex = 293
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Controls.Add(Me.pn_search)
        Me.Panel7.Controls.Add(Me.pnVzhled)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.Panel7.Size = New System.Drawing.Size(1039, 27)
        Me.Panel7.TabIndex = 303
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.pnSearchOptions)
        Me.Panel4.Controls.Add(Me.UltraLabel4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(327, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 3, 2, 3)
        Me.Panel4.Size = New System.Drawing.Size(707, 21)
        Me.Panel4.TabIndex = 292
        '
        'pnSearchOptions
        '
        Appearance56.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance56.BorderColor = System.Drawing.Color.Silver
        Me.pnSearchOptions.Appearance = Appearance56
        Me.pnSearchOptions.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        '
        'pnSearchOptions.ClientArea
        '
        Me.pnSearchOptions.ClientArea.Controls.Add(Me.lstColumns)
        Me.pnSearchOptions.ClientArea.Controls.Add(Me.UltraOptionSet1)
        Me.pnSearchOptions.Location = New System.Drawing.Point(232, 41)
        Me.pnSearchOptions.Name = "pnSearchOptions"
        Me.pnSearchOptions.Size = New System.Drawing.Size(196, 248)
        Me.pnSearchOptions.TabIndex = 291
        Me.pnSearchOptions.Visible = False
        '
        'lstColumns
        '
        Me.lstColumns.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstColumns.Location = New System.Drawing.Point(0, 0)
        Me.lstColumns.Name = "lstColumns"
        Me.lstColumns.Size = New System.Drawing.Size(192, 169)
        Me.lstColumns.TabIndex = 0
        Me.lstColumns.Text = "UltraListView1"
        Me.lstColumns.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstColumns.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ContentAndHeaderWidth
        Me.lstColumns.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstColumns.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        '
        'UltraOptionSet1
        '
        Me.UltraOptionSet1.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraOptionSet1.CheckedIndex = 1
        Me.UltraOptionSet1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraOptionSet1.GlyphInfo = Infragistics.Win.UIElementDrawParams.Office2010RadioButtonGlyphInfo
        ValueListItem1.CheckState = System.Windows.Forms.CheckState.Checked
        ValueListItem1.DataValue = 1
        ValueListItem1.DisplayText = "Začíná"
        ValueListItem2.DataValue = 2
        ValueListItem2.DisplayText = "Obsahuje"
        ValueListItem3.DataValue = 3
        ValueListItem3.DisplayText = "Končí"
        ValueListItem4.DataValue = 4
        ValueListItem4.DisplayText = "Shoduje se"
        Me.UltraOptionSet1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4})
        Me.UltraOptionSet1.ItemSpacingHorizontal = 4
        Me.UltraOptionSet1.ItemSpacingVertical = 4
        Me.UltraOptionSet1.Location = New System.Drawing.Point(0, 169)
        Me.UltraOptionSet1.Name = "UltraOptionSet1"
        Me.UltraOptionSet1.Size = New System.Drawing.Size(192, 75)
        Me.UltraOptionSet1.TabIndex = 0
        Me.UltraOptionSet1.Text = "Obsahuje"
        '
        'UltraLabel4
        '
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Appearance26.BackColor2 = System.Drawing.Color.Transparent
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraLabel4.Appearance = Appearance26
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 3)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(5, 15)
        Me.UltraLabel4.TabIndex = 309
        Me.UltraLabel4.Visible = False
        '
        'pn_search
        '
        Me.pn_search.BackColor = System.Drawing.Color.Transparent
        Me.pn_search.Controls.Add(Me.UltraPanel2)
        Me.pn_search.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn_search.Location = New System.Drawing.Point(76, 3)
        Me.pn_search.Name = "pn_search"
        Me.pn_search.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.pn_search.Size = New System.Drawing.Size(251, 21)
        Me.pn_search.TabIndex = 290
        Me.pn_search.Visible = False
        '
        'UltraPanel2
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BorderColor = System.Drawing.Color.Gainsboro
        Me.UltraPanel2.Appearance = Appearance34
        Me.UltraPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        '
        'UltraPanel2.ClientArea
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.txtSearch)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.btnSearchOptions_Separator)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.btnSearchOptions)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel2.Location = New System.Drawing.Point(5, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(241, 21)
        Me.UltraPanel2.TabIndex = 0
        '
        'txtSearch
        '
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.FontData.SizeInPoints = 11.0!
        Appearance32.TextHAlignAsString = "Left"
        Me.txtSearch.Appearance = Appearance32
        Me.txtSearch.AutoSize = False
        Me.txtSearch.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance30.FontData.Name = "Webdings"
        Appearance30.FontData.SizeInPoints = 14.0!
        Appearance30.ForeColor = System.Drawing.Color.SteelBlue
        Appearance30.Image = My.Resources.Resources.serach_field_16c
        EditorButton8.Appearance = Appearance30
        EditorButton8.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton8.Key = "find"
        EditorButton8.Text = ""
        EditorButton8.Visible = False
        EditorButton8.Width = 30
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.FontData.Name = "Webdings"
        Appearance31.ForeColor = System.Drawing.Color.Gray
        Appearance31.Image = My.Resources.Resources.ClearInputButton
        Appearance31.TextHAlignAsString = "Center"
        Appearance31.TextVAlignAsString = "Middle"
        EditorButton2.Appearance = Appearance31
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        EditorButton2.Key = "clear"
        EditorButton2.Text = ""
        EditorButton2.Visible = False
        EditorButton2.Width = 30
        Me.txtSearch.ButtonsRight.Add(EditorButton8)
        Me.txtSearch.ButtonsRight.Add(EditorButton2)
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Location = New System.Drawing.Point(0, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.NullText = "Zadejte hledaný text..."
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.SizeInPoints = 8.0!
        Appearance15.ForeColor = System.Drawing.Color.Silver
        Appearance15.Image = My.Resources.Resources.serach_field_16c
        Appearance15.TextHAlignAsString = "Left"
        Me.txtSearch.NullTextAppearance = Appearance15
        Me.txtSearch.Size = New System.Drawing.Size(199, 17)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSearchOptions_Separator
        '
        Appearance33.BackColor = System.Drawing.Color.LightGray
        Me.btnSearchOptions_Separator.Appearance = Appearance33
        Me.btnSearchOptions_Separator.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearchOptions_Separator.ForeColor = System.Drawing.Color.Gainsboro
        Me.btnSearchOptions_Separator.Location = New System.Drawing.Point(199, 0)
        Me.btnSearchOptions_Separator.Name = "btnSearchOptions_Separator"
        Me.btnSearchOptions_Separator.Size = New System.Drawing.Size(1, 17)
        Me.btnSearchOptions_Separator.TabIndex = 294
        '
        'btnSearchOptions
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.BorderColor = System.Drawing.Color.Transparent
        Appearance14.FontData.Name = "Arial"
        Appearance14.ForeColor = System.Drawing.Color.Black
        Appearance14.Image = My.Resources.Resources.Options_16
        Appearance14.TextHAlignAsString = "Left"
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.btnSearchOptions.Appearance = Appearance14
        Me.btnSearchOptions.AutoSize = True
        Me.btnSearchOptions.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnSearchOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearchOptions.Dock = System.Windows.Forms.DockStyle.Right
        Appearance16.FontData.UnderlineAsString = "True"
        Appearance16.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnSearchOptions.HotTrackAppearance = Appearance16
        Me.btnSearchOptions.Location = New System.Drawing.Point(200, 0)
        Me.btnSearchOptions.Name = "btnSearchOptions"
        Me.btnSearchOptions.Padding = New System.Drawing.Size(3, 0)
        Me.btnSearchOptions.PopupItemKey = "pnSearchOptions"
        Me.btnSearchOptions.PopupItemProvider = Me.UltraPopupControlContainer1
        Me.btnSearchOptions.ShowFocusRect = False
        Me.btnSearchOptions.ShowOutline = False
        Me.btnSearchOptions.Size = New System.Drawing.Size(37, 17)
        Me.btnSearchOptions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnSearchOptions.TabIndex = 292
        Me.btnSearchOptions.TabStop = False
        Me.btnSearchOptions.UseAppStyling = False
        Me.btnSearchOptions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSearchOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnSearchOptions.WrapText = False
        '
        'UltraPopupControlContainer1
        '
        Me.UltraPopupControlContainer1.PopupControl = Me.pnSearchOptions
        '
        'pnVzhled
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Me.pnVzhled.Appearance = Appearance24
        '
        'pnVzhled.ClientArea
        '
        Me.pnVzhled.ClientArea.Controls.Add(Me.CtlVzhled1)
        Me.pnVzhled.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnVzhled.Location = New System.Drawing.Point(5, 3)
        Me.pnVzhled.Name = "pnVzhled"
        Me.pnVzhled.Size = New System.Drawing.Size(71, 21)
        Me.pnVzhled.TabIndex = 298
        '
        'CtlVzhled1
        '
        Appearance25.BackColor = System.Drawing.Color.Transparent
        Appearance25.BackColor2 = System.Drawing.Color.Transparent
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance25.BorderColor = System.Drawing.Color.Transparent
        Appearance25.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance25.FontData.SizeInPoints = 8.0!
        Appearance25.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.CtlVzhled1.Appearance = Appearance25
        Me.CtlVzhled1.BackColor = System.Drawing.Color.Transparent
        Me.CtlVzhled1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CtlVzhled1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlVzhled1.Grid = Nothing
        Me.CtlVzhled1.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.CtlVzhled1.HiddenColumns = ""
        Me.CtlVzhled1.Location = New System.Drawing.Point(0, 0)
        Me.CtlVzhled1.Name = "CtlVzhled1"
        Me.CtlVzhled1.Size = New System.Drawing.Size(75, 22)
        Me.CtlVzhled1.TabIndex = 2
        '
        'UltraLabel2
        '
        Appearance13.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance13
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 27)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(1039, 1)
        Me.UltraLabel2.TabIndex = 294
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        '_IxlezaCaptionSublist_Toolbars_Dock_Area_Left
        '
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.Name = "_IxlezaCaptionSublist_Toolbars_Dock_Area_Left"
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 28)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_IxlezaCaptionSublist_Toolbars_Dock_Area_Right
        '
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1039, 0)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.Name = "_IxlezaCaptionSublist_Toolbars_Dock_Area_Right"
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 28)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_IxlezaCaptionSublist_Toolbars_Dock_Area_Top
        '
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.Name = "_IxlezaCaptionSublist_Toolbars_Dock_Area_Top"
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1039, 0)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom
        '
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 28)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.Name = "_IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom"
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1039, 0)
        Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'IxlezaCaptionSublist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._IxlezaCaptionSublist_Toolbars_Dock_Area_Top)
        Me.Name = "IxlezaCaptionSublist"
        Me.Size = New System.Drawing.Size(1039, 28)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pnSearchOptions.ClientArea.ResumeLayout(False)
        Me.pnSearchOptions.ResumeLayout(False)
        CType(Me.lstColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraOptionSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_search.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.PerformLayout()
        Me.UltraPanel2.ResumeLayout(False)
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnSearchOptions_Separator.ResumeLayout(False)
        Me.pnVzhled.ClientArea.ResumeLayout(False)
        Me.pnVzhled.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents pn_search As System.Windows.Forms.Panel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnSearchOptions_Separator As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnSearchOptions As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents UltraPopupControlContainer1 As Infragistics.Win.Misc.UltraPopupControlContainer
    Friend WithEvents pnVzhled As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents _IxlezaCaptionSublist_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _IxlezaCaptionSublist_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _IxlezaCaptionSublist_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _IxlezaCaptionSublist_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pnSearchOptions As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lstColumns As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraOptionSet1 As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlVzhled1 As Core.ctlVzhled
End Class
