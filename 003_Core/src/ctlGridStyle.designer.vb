<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGridStyle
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
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tools As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim Vzhled As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim DTType As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DTType")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Vzhled1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim CboList As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim Setted As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Setted")
        Dim mn_Columns As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim mn_Options As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim ClearFilters As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim Docking As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Docking")
        Dim mn_SaveDesign As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim mnSaveDesignAs As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Delete As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim mn_Columns1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim mn_SaveDesign1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnSaveDesignAs1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Setted1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Setted")
        Dim mn_Options1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim Delete1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnItemSeting As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnItemSeting")
        Dim mn_BackColor As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim mn_ForeColor As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim mn_BackColor1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim mn_ForeColor1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim CboList1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim Docking1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Docking")
        Dim ClearFilters1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DTType1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DTType")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCurrentView = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.pn_GridOptions = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmFontSize = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.CboPosun = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkLocking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkAutoFit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFilteringRow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkFiltering = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkGroupBy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboVzhled = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.pn_Columns = New System.Windows.Forms.Panel()
        Me.LstSloupce = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblSelectedCol = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cp_ForeColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.cp_BackColor = New Infragistics.Win.UltraWinEditors.UltraColorPicker()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AXFindBar_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AXFindBar_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea3 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea4 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ctlGridStyle_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.pn_GridOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nmFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPosun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkLocking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkAutoFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFilteringRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkFiltering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboVzhled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Columns.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlGridStyle_Fill_Panel.ClientArea.SuspendLayout()
        Me.ctlGridStyle_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCurrentView
        '
        Appearance19.BorderColor = System.Drawing.Color.Transparent
        Appearance19.FontData.UnderlineAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnCurrentView.Appearance = Appearance19
        Me.btnCurrentView.AutoSize = True
        Me.btnCurrentView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnCurrentView.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCurrentView.Location = New System.Drawing.Point(0, 0)
        Me.btnCurrentView.Name = "btnCurrentView"
        Me.btnCurrentView.PopupItemKey = "Vzhled"
        Me.btnCurrentView.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnCurrentView.Size = New System.Drawing.Size(60, 447)
        Me.btnCurrentView.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownAndText
        Me.btnCurrentView.TabIndex = 0
        Me.btnCurrentView.Text = "Vzhled"
        Me.btnCurrentView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pn_GridOptions
        '
        Me.pn_GridOptions.BackColor = System.Drawing.Color.White
        Me.pn_GridOptions.Controls.Add(Me.Panel2)
        Me.pn_GridOptions.Controls.Add(Me.CboPosun)
        Me.pn_GridOptions.Controls.Add(Me.ChkLocking)
        Me.pn_GridOptions.Controls.Add(Me.ChkAutoFit)
        Me.pn_GridOptions.Controls.Add(Me.chkFilteringRow)
        Me.pn_GridOptions.Controls.Add(Me.ChkFiltering)
        Me.pn_GridOptions.Controls.Add(Me.ChkGroupBy)
        Me.pn_GridOptions.Location = New System.Drawing.Point(462, 180)
        Me.pn_GridOptions.Name = "pn_GridOptions"
        Me.pn_GridOptions.Size = New System.Drawing.Size(192, 141)
        Me.pn_GridOptions.TabIndex = 289
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.nmFontSize)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(192, 25)
        Me.Panel2.TabIndex = 262
        '
        'UltraLabel1
        '
        Appearance26.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance26
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.White
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 25)
        Me.UltraLabel1.TabIndex = 291
        Me.UltraLabel1.Tag = "<LS:1342#>"
        Me.UltraLabel1.Text = "Velikost fontu :"
        '
        'nmFontSize
        '
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.nmFontSize.Appearance = Appearance27
        Me.nmFontSize.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.nmFontSize.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.nmFontSize.Dock = System.Windows.Forms.DockStyle.Right
        Me.nmFontSize.FormatString = "#0"
        Me.nmFontSize.Location = New System.Drawing.Point(120, 0)
        Me.nmFontSize.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmFontSize.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeBoth
        Me.nmFontSize.MaskInput = "nn"
        Me.nmFontSize.MaxValue = 26
        Me.nmFontSize.MinValue = 1
        Me.nmFontSize.Name = "nmFontSize"
        Me.nmFontSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmFontSize.Size = New System.Drawing.Size(72, 19)
        Me.nmFontSize.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmFontSize.TabIndex = 346
        '
        'CboPosun
        '
        Me.CboPosun.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboPosun.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.CboPosun.Dock = System.Windows.Forms.DockStyle.Top
        Me.CboPosun.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboPosun.Location = New System.Drawing.Point(0, 90)
        Me.CboPosun.Name = "CboPosun"
        Me.CboPosun.Size = New System.Drawing.Size(192, 17)
        Me.CboPosun.TabIndex = 260
        '
        'ChkLocking
        '
        Me.ChkLocking.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkLocking.Location = New System.Drawing.Point(0, 72)
        Me.ChkLocking.Name = "ChkLocking"
        Me.ChkLocking.Size = New System.Drawing.Size(192, 18)
        Me.ChkLocking.TabIndex = 3
        Me.ChkLocking.Tag = "<LS:1341#>"
        Me.ChkLocking.Text = "Připínání sloupců"
        '
        'ChkAutoFit
        '
        Me.ChkAutoFit.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkAutoFit.Location = New System.Drawing.Point(0, 54)
        Me.ChkAutoFit.Name = "ChkAutoFit"
        Me.ChkAutoFit.Size = New System.Drawing.Size(192, 18)
        Me.ChkAutoFit.TabIndex = 1
        Me.ChkAutoFit.Tag = "<LS:1340#>"
        Me.ChkAutoFit.Text = "Automatická velikost sloupců"
        '
        'chkFilteringRow
        '
        Me.chkFilteringRow.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkFilteringRow.Location = New System.Drawing.Point(0, 36)
        Me.chkFilteringRow.Name = "chkFilteringRow"
        Me.chkFilteringRow.Size = New System.Drawing.Size(192, 18)
        Me.chkFilteringRow.TabIndex = 261
        Me.chkFilteringRow.Tag = "<LS:1339#>"
        Me.chkFilteringRow.Text = "  '----- zobrazit řádek filtrů"
        '
        'ChkFiltering
        '
        Me.ChkFiltering.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkFiltering.Location = New System.Drawing.Point(0, 18)
        Me.ChkFiltering.Name = "ChkFiltering"
        Me.ChkFiltering.Size = New System.Drawing.Size(192, 18)
        Me.ChkFiltering.TabIndex = 2
        Me.ChkFiltering.Tag = "<LS:1338#>"
        Me.ChkFiltering.Text = "Filtrování řádků"
        '
        'ChkGroupBy
        '
        Me.ChkGroupBy.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChkGroupBy.Location = New System.Drawing.Point(0, 0)
        Me.ChkGroupBy.Name = "ChkGroupBy"
        Me.ChkGroupBy.Size = New System.Drawing.Size(192, 18)
        Me.ChkGroupBy.TabIndex = 0
        Me.ChkGroupBy.Tag = "<LS:1337#>"
        Me.ChkGroupBy.Text = "Zobrazit panel seskupení"
        '
        'CboVzhled
        '
        Me.CboVzhled.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboVzhled.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.CboVzhled.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboVzhled.Location = New System.Drawing.Point(460, 156)
        Me.CboVzhled.Name = "CboVzhled"
        Me.CboVzhled.Size = New System.Drawing.Size(178, 17)
        Me.CboVzhled.TabIndex = 288
        '
        'pn_Columns
        '
        Me.pn_Columns.Controls.Add(Me.LstSloupce)
        Me.pn_Columns.Controls.Add(Me.UltraLabel2)
        Me.pn_Columns.Controls.Add(Me.LblSelectedCol)
        Me.pn_Columns.Controls.Add(Me.Panel5)
        Me.pn_Columns.Controls.Add(Me.Panel4)
        Me.pn_Columns.Location = New System.Drawing.Point(210, 108)
        Me.pn_Columns.Name = "pn_Columns"
        Me.pn_Columns.Size = New System.Drawing.Size(188, 264)
        Me.pn_Columns.TabIndex = 290
        '
        'LstSloupce
        '
        Me.LstSloupce.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstSloupce.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LstSloupce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstSloupce.FullRowSelect = True
        Me.LstSloupce.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LstSloupce.HideSelection = False
        Me.LstSloupce.Location = New System.Drawing.Point(0, 18)
        Me.LstSloupce.Name = "LstSloupce"
        Me.LstSloupce.Size = New System.Drawing.Size(188, 192)
        Me.LstSloupce.TabIndex = 257
        Me.LstSloupce.UseCompatibleStateImageBehavior = False
        Me.LstSloupce.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 157
        '
        'UltraLabel2
        '
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance29.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance29
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(188, 18)
        Me.UltraLabel2.TabIndex = 289
        Me.UltraLabel2.Tag = "<LS:1333#>"
        Me.UltraLabel2.Text = "Seznam sloupců"
        Me.UltraLabel2.Visible = False
        '
        'LblSelectedCol
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance28.TextVAlignAsString = "Middle"
        Me.LblSelectedCol.Appearance = Appearance28
        Me.LblSelectedCol.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LblSelectedCol.Location = New System.Drawing.Point(0, 210)
        Me.LblSelectedCol.Name = "LblSelectedCol"
        Me.LblSelectedCol.Size = New System.Drawing.Size(188, 18)
        Me.LblSelectedCol.TabIndex = 288
        Me.LblSelectedCol.Tag = "<LS:1334#>"
        Me.LblSelectedCol.Text = "Nastavení sloupce : Doklad"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.cp_ForeColor)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 228)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(188, 18)
        Me.Panel5.TabIndex = 290
        '
        'Label3
        '
        Appearance22.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance22
        Me.Label3.BackColorInternal = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 290
        Me.Label3.Tag = "<LS:1335#>"
        Me.Label3.Text = "Text :"
        '
        'cp_ForeColor
        '
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.cp_ForeColor.Appearance = Appearance21
        Me.cp_ForeColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.cp_ForeColor.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cp_ForeColor.Dock = System.Windows.Forms.DockStyle.Right
        Me.cp_ForeColor.Location = New System.Drawing.Point(58, 0)
        Me.cp_ForeColor.Name = "cp_ForeColor"
        Me.cp_ForeColor.Size = New System.Drawing.Size(130, 19)
        Me.cp_ForeColor.TabIndex = 291
        Me.cp_ForeColor.Text = "Control"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.cp_BackColor)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 246)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(188, 18)
        Me.Panel4.TabIndex = 290
        '
        'Label4
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance24
        Me.Label4.BackColorInternal = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 18)
        Me.Label4.TabIndex = 290
        Me.Label4.Tag = "<LS:1336#>"
        Me.Label4.Text = "Pozadí :"
        '
        'cp_BackColor
        '
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.cp_BackColor.Appearance = Appearance23
        Me.cp_BackColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.cp_BackColor.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cp_BackColor.Dock = System.Windows.Forms.DockStyle.Right
        Me.cp_BackColor.Location = New System.Drawing.Point(58, 0)
        Me.cp_BackColor.Name = "cp_BackColor"
        Me.cp_BackColor.Size = New System.Drawing.Size(130, 19)
        Me.cp_BackColor.TabIndex = 292
        Me.cp_BackColor.Text = "Control"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[True]
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLeftBar
        Me.UltraToolbarsManager1.Appearance = Appearance25
        Me.UltraToolbarsManager1.AutoGenerateKeyTips = False
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLeftBar
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance31
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalLeftDark
        Appearance30.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance30
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 0
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.WindowsXP
        Me.UltraToolbarsManager1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus
        '
        'Tools
        '
        Tools.DockedColumn = 0
        Tools.DockedRow = 0
        Tools.FloatingLocation = New System.Drawing.Point(250, 294)
        Tools.FloatingSize = New System.Drawing.Size(540, 46)
        DTType.InstanceProps.IsFirstInGroup = True
        Tools.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Vzhled, DTType})
        Tools.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Tools.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Tools.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Tools.Text = "Tools"
        Tools.Visible = False
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {Tools})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance1
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        '
        'Vzhled1
        '
        Vzhled1.AllowTearaway = True
        Vzhled1.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[False]
        Vzhled1.Settings.PopupStyle = Infragistics.Win.UltraWinToolbars.PopupStyle.Menu
        Vzhled1.Settings.SideStripImagePadding = 0
        Vzhled1.Settings.SideStripText = "Nastavení vzhledu"
        Vzhled1.Settings.SideStripWidth = 15
        Appearance13.Image = My.Resources.Resources.Import_16
        Vzhled1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        Vzhled1.SharedPropsInternal.Caption = "Vzhled"
        Vzhled1.SharedPropsInternal.Category = "Nastavení gridu"
        Vzhled1.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Vzhled1.SharedPropsInternal.Enabled = False
        Vzhled1.SharedPropsInternal.Spring = True
        Vzhled1.SharedPropsInternal.Tag = "<LS:1345#>"
        mn_Columns.InstanceProps.IsFirstInGroup = True
        Docking.InstanceProps.IsFirstInGroup = True
        mn_SaveDesign.InstanceProps.IsFirstInGroup = True
        Vzhled1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CboList, Setted, mn_Columns, mn_Options, ClearFilters, Docking, mn_SaveDesign, mnSaveDesignAs, Delete})
        mn_Columns1.ControlName = "pn_Columns"
        mn_Columns1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Custom
        mn_Columns1.SharedPropsInternal.Caption = "Výběr sloupců seznamu"
        mn_Columns1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_Columns1.SharedPropsInternal.Tag = "<LS:1346#>"
        Appearance2.Image = My.Resources.Resources.Save
        mn_SaveDesign1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        mn_SaveDesign1.SharedPropsInternal.Caption = "Uložit vzhled"
        mn_SaveDesign1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_SaveDesign1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF5
        mn_SaveDesign1.SharedPropsInternal.Tag = "<LS:1347#>"
        Appearance3.Image = My.Resources.Resources.Save
        mnSaveDesignAs1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        mnSaveDesignAs1.SharedPropsInternal.Caption = "Uložit vzhled jako"
        mnSaveDesignAs1.SharedPropsInternal.Category = "Nastavení gridu"
        mnSaveDesignAs1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF6
        mnSaveDesignAs1.SharedPropsInternal.Tag = "<LS:1348#>"
        Setted1.ControlName = "CboVzhled"
        Setted1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Custom
        Setted1.SharedPropsInternal.Caption = "Uložené vzhledy"
        Setted1.SharedPropsInternal.Category = "Nastavení gridu"
        Setted1.SharedPropsInternal.Tag = "<LS:1349#>"
        mn_Options1.ControlName = "pn_GridOptions"
        mn_Options1.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.Custom
        mn_Options1.SharedPropsInternal.Caption = "Možnosti seznamu"
        mn_Options1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_Options1.SharedPropsInternal.Tag = "<LS:1350#>"
        Appearance4.Image = My.Resources.Resources.Delete
        Delete1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        Delete1.SharedPropsInternal.Caption = "Odstranit vzhled"
        Delete1.SharedPropsInternal.Category = "Nastavení gridu"
        Delete1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlF8
        Delete1.SharedPropsInternal.Tag = "<LS:1351#>"
        mnItemSeting.SharedPropsInternal.Caption = "mnItemColor"
        mnItemSeting.SharedPropsInternal.Category = "Nastavení gridu"
        mnItemSeting.SharedPropsInternal.Visible = False
        mnItemSeting.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mn_BackColor, mn_ForeColor})
        mn_BackColor1.SharedPropsInternal.Caption = "Barva pozadí"
        mn_BackColor1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_BackColor1.SharedPropsInternal.MergeType = Infragistics.Win.UltraWinToolbars.MenuMergeType.Remove
        mn_BackColor1.SharedPropsInternal.ShowInCustomizer = False
        mn_BackColor1.SharedPropsInternal.Tag = "<LS:1353#>"
        mn_ForeColor1.SharedPropsInternal.Caption = "Barva textu"
        mn_ForeColor1.SharedPropsInternal.Category = "Nastavení gridu"
        mn_ForeColor1.SharedPropsInternal.Tag = "<LS:1354#>"
        CboList1.SharedPropsInternal.Caption = "Seznam :"
        CboList1.SharedPropsInternal.Tag = "<LS:1362#>"
        CboList1.SharedPropsInternal.Visible = False
        CboList1.ValueList = ValueList1
        Docking1.ControlName = "PnlWindows"
        Docking1.SharedPropsInternal.Caption = "Kontextové panely"
        Docking1.SharedPropsInternal.Category = "DockManager"
        Docking1.SharedPropsInternal.Tag = "<LS:1367#>"
        Appearance17.Image = My.Resources.Resources.Recycled_16
        ClearFilters1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ClearFilters1.SharedPropsInternal.Caption = "Zrušit všechny filtry"
        ClearFilters1.SharedPropsInternal.Category = "Nastavení gridu"
        ClearFilters1.SharedPropsInternal.Tag = "<LS:1370#>"
        Appearance5.Image = My.Resources.Resources.DataContainer_MoveNextHS
        DTType1.SharedPropsInternal.AppearancesLarge.Appearance = Appearance5
        Appearance32.Image = My.Resources.Resources.timeline_marker
        DTType1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance32
        DTType1.SharedPropsInternal.Category = "DatumSelect"
        DTType1.SharedPropsInternal.Priority = 10
        DTType1.SharedPropsInternal.ToolTipTextFormatted = "<span style=""font-weight:bold;"">Přepnutí typu filtru :&edsp;</span><br/>1. datu" & _
            "m od - do&edsp;&edsp;<br/>2. účetní měsíc a rok"
        DTType1.SharedPropsInternal.Visible = False
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Vzhled1, mn_Columns1, mn_SaveDesign1, mnSaveDesignAs1, Setted1, mn_Options1, Delete1, mnItemSeting, mn_BackColor1, mn_ForeColor1, CboList1, Docking1, ClearFilters1, DTType1})
        '
        '_AXFindBar_Toolbars_Dock_Area_Top
        '
        Me._AXFindBar_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AXFindBar_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AXFindBar_Toolbars_Dock_Area_Top.Name = "_AXFindBar_Toolbars_Dock_Area_Top"
        Me._AXFindBar_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(865, 0)
        Me._AXFindBar_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AXFindBar_Toolbars_Dock_Area_Bottom
        '
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 447)
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Name = "_AXFindBar_Toolbars_Dock_Area_Bottom"
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(865, 0)
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea3
        '
        Me.UltraToolbarsDockArea3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea3.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea3.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea3.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea3.Name = "UltraToolbarsDockArea3"
        Me.UltraToolbarsDockArea3.Size = New System.Drawing.Size(0, 447)
        Me.UltraToolbarsDockArea3.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea4
        '
        Me.UltraToolbarsDockArea4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea4.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea4.Location = New System.Drawing.Point(865, 0)
        Me.UltraToolbarsDockArea4.Name = "UltraToolbarsDockArea4"
        Me.UltraToolbarsDockArea4.Size = New System.Drawing.Size(0, 447)
        Me.UltraToolbarsDockArea4.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'ctlGridStyle_Fill_Panel
        '
        '
        'ctlGridStyle_Fill_Panel.ClientArea
        '
        Me.ctlGridStyle_Fill_Panel.ClientArea.Controls.Add(Me.pn_GridOptions)
        Me.ctlGridStyle_Fill_Panel.ClientArea.Controls.Add(Me.CboVzhled)
        Me.ctlGridStyle_Fill_Panel.ClientArea.Controls.Add(Me.pn_Columns)
        Me.ctlGridStyle_Fill_Panel.ClientArea.Controls.Add(Me.btnCurrentView)
        Me.ctlGridStyle_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlGridStyle_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlGridStyle_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.ctlGridStyle_Fill_Panel.Name = "ctlGridStyle_Fill_Panel"
        Me.ctlGridStyle_Fill_Panel.Size = New System.Drawing.Size(865, 447)
        Me.ctlGridStyle_Fill_Panel.TabIndex = 299
        '
        'ctlGridStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ctlGridStyle_Fill_Panel)
        Me.Controls.Add(Me.UltraToolbarsDockArea3)
        Me.Controls.Add(Me.UltraToolbarsDockArea4)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Bottom)
        Me.MaximumSize = New System.Drawing.Size(2000, 500)
        Me.MinimumSize = New System.Drawing.Size(150, 18)
        Me.Name = "ctlGridStyle"
        Me.Size = New System.Drawing.Size(865, 447)
        Me.pn_GridOptions.ResumeLayout(False)
        Me.pn_GridOptions.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nmFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPosun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkLocking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkAutoFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFilteringRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkFiltering, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkGroupBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboVzhled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Columns.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlGridStyle_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.ctlGridStyle_Fill_Panel.ClientArea.PerformLayout()
        Me.ctlGridStyle_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCurrentView As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents pn_GridOptions As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFontSize As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Public WithEvents CboPosun As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkLocking As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkAutoFit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFilteringRow As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkFiltering As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkGroupBy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents CboVzhled As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pn_Columns As System.Windows.Forms.Panel
    Friend WithEvents LstSloupce As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblSelectedCol As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cp_ForeColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cp_BackColor As Infragistics.Win.UltraWinEditors.UltraColorPicker
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlGridStyle_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraToolbarsDockArea3 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea4 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _AXFindBar_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
