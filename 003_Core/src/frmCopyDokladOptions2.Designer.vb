<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyDokladOptions2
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraListViewSubItemColumn11 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("KodProduktu")
        Dim UltraListViewSubItemColumn15 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Nazev")
        Dim UltraListViewSubItemColumn16 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("CenaMJ")
        Dim UltraListViewSubItemColumn17 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("CenaCelkem")
        Dim UltraListViewSubItemColumn18 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("Mnozstvi")
        Dim UltraListViewSubItemColumn33 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID")
        Dim UltraListViewSubItemColumn12 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID_SkladKarta")
        Dim UltraListViewSubItemColumn7 As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn = New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn("ID_Produkt")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim lblCelkemsDPH_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim lblMena_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel8_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar7 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim ButtonTool271 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SellAll")
        Dim ButtonTool272 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SellNone")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SellAll")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SellNone")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel7_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel1_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel3_DesignTime_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lstItems = New Infragistics.Win.UltraWinListView.UltraListView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.pgPrepocet = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCelkemBezDPH = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCelkemsDPH = New Infragistics.Win.Misc.UltraLabel
        Me.lblMena = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me._Panel2_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
        Me._Panel2_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel2_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel2_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.chkVyskladnit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboDruhDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nmProcenta = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.optCenaPrirazkou = New System.Windows.Forms.RadioButton
        Me.optCenaStandart = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.btnZmenitZakaznika = New Infragistics.Win.Misc.UltraButton
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.Panel2.SuspendLayout()
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVyskladnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboDruhDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmProcenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lstItems)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me._Panel2_Toolbars_Dock_Area_Left)
        Me.Panel2.Controls.Add(Me._Panel2_Toolbars_Dock_Area_Right)
        Me.Panel2.Controls.Add(Me._Panel2_Toolbars_Dock_Area_Bottom)
        Me.Panel2.Controls.Add(Me._Panel2_Toolbars_Dock_Area_Top)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(846, 391)
        Me.Panel2.TabIndex = 436
        '
        'lstItems
        '
        Me.lstItems.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstItems.ItemSettings.DefaultImage = My.Resources.Resources.Document
        Me.lstItems.ItemSettings.HideSelection = False
        Me.lstItems.ItemSettings.SelectionType = Infragistics.Win.UltraWinListView.SelectionType.[Single]
        Me.lstItems.Location = New System.Drawing.Point(0, 25)
        Me.lstItems.MainColumn.Key = "KodSkupiny"
        Me.lstItems.MainColumn.Text = "Kód skupiny"
        Me.lstItems.MainColumn.VisiblePositionInDetailsView = 0
        Me.lstItems.MainColumn.Width = 120
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(846, 331)
        UltraListViewSubItemColumn11.Key = "KodProduktu"
        UltraListViewSubItemColumn11.Text = "Kód produktu"
        UltraListViewSubItemColumn11.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn11.VisiblePositionInDetailsView = 1
        UltraListViewSubItemColumn11.Width = 100
        UltraListViewSubItemColumn15.Key = "Nazev"
        UltraListViewSubItemColumn15.Text = "Název"
        UltraListViewSubItemColumn15.VisiblePositionInDetailsView = 2
        UltraListViewSubItemColumn15.Width = 250
        UltraListViewSubItemColumn16.Key = "CenaMJ"
        UltraListViewSubItemColumn16.Text = "Cena za MJ (bez DPH)"
        UltraListViewSubItemColumn16.VisiblePositionInDetailsView = 4
        UltraListViewSubItemColumn16.Width = 125
        UltraListViewSubItemColumn17.Key = "CenaCelkem"
        UltraListViewSubItemColumn17.Text = "Cena celkem (bez DPH)"
        UltraListViewSubItemColumn17.VisiblePositionInDetailsView = 5
        UltraListViewSubItemColumn17.Width = 125
        UltraListViewSubItemColumn18.Key = "Mnozstvi"
        UltraListViewSubItemColumn18.Text = "Množství"
        UltraListViewSubItemColumn18.VisiblePositionInDetailsView = 3
        UltraListViewSubItemColumn18.Width = 60
        UltraListViewSubItemColumn33.Key = "ID"
        UltraListViewSubItemColumn33.Text = "ID"
        UltraListViewSubItemColumn33.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn33.VisiblePositionInDetailsView = 6
        UltraListViewSubItemColumn12.Key = "ID_SkladKarta"
        UltraListViewSubItemColumn12.Text = "ID_SkladKarta"
        UltraListViewSubItemColumn12.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        UltraListViewSubItemColumn7.Key = "ID_Produkt"
        UltraListViewSubItemColumn7.VisibleInDetailsView = Infragistics.Win.DefaultableBoolean.[False]
        Me.lstItems.SubItemColumns.AddRange(New Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn() {UltraListViewSubItemColumn11, UltraListViewSubItemColumn15, UltraListViewSubItemColumn16, UltraListViewSubItemColumn17, UltraListViewSubItemColumn18, UltraListViewSubItemColumn33, UltraListViewSubItemColumn12, UltraListViewSubItemColumn7})
        Me.lstItems.TabIndex = 1
        Me.lstItems.Text = "UltraListView1"
        Me.lstItems.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstItems.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.ResizeAllColumns
        Me.lstItems.ViewSettingsDetails.CheckBoxStyle = Infragistics.Win.UltraWinListView.CheckBoxStyle.CheckBox
        Me.lstItems.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.lstItems.ViewSettingsDetails.FullRowSelect = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.UltraLabel6)
        Me.Panel3.Controls.Add(Me.lblCelkemBezDPH)
        Me.Panel3.Controls.Add(Me.UltraLabel5)
        Me.Panel3.Controls.Add(Me.lblCelkemsDPH)
        Me.Panel3.Controls.Add(Me.lblMena)
        Me.Panel3.Controls.Add(Me.UltraLabel8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 356)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(846, 35)
        Me.Panel3.TabIndex = 6
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.pgPrepocet)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel4.Size = New System.Drawing.Size(313, 34)
        Me.Panel4.TabIndex = 514
        '
        'pgPrepocet
        '
        Me.pgPrepocet.Dock = System.Windows.Forms.DockStyle.Right
        Me.pgPrepocet.Location = New System.Drawing.Point(66, 6)
        Me.pgPrepocet.Name = "pgPrepocet"
        Me.pgPrepocet.Size = New System.Drawing.Size(241, 22)
        Me.pgPrepocet.TabIndex = 513
        Me.pgPrepocet.Text = "[Formatted]"
        Me.pgPrepocet.Visible = False
        '
        'UltraLabel6
        '
        Appearance30.FontData.SizeInPoints = 11.0!
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance30
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraLabel6.Location = New System.Drawing.Point(313, 1)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Padding = New System.Drawing.Size(4, 0)
        Me.UltraLabel6.Size = New System.Drawing.Size(179, 34)
        Me.UltraLabel6.TabIndex = 510
        Me.UltraLabel6.Text = "Celková cena (bez DPH)"
        '
        'lblCelkemBezDPH
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.SizeInPoints = 11.0!
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblCelkemBezDPH.Appearance = Appearance3
        Me.lblCelkemBezDPH.AutoSize = True
        Me.lblCelkemBezDPH.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCelkemBezDPH.Location = New System.Drawing.Point(492, 1)
        Me.lblCelkemBezDPH.Name = "lblCelkemBezDPH"
        Me.lblCelkemBezDPH.Padding = New System.Drawing.Size(4, 0)
        Me.lblCelkemBezDPH.Size = New System.Drawing.Size(74, 34)
        Me.lblCelkemBezDPH.TabIndex = 0
        Me.lblCelkemBezDPH.Text = "0 000.00"
        '
        'UltraLabel5
        '
        Appearance5.FontData.SizeInPoints = 11.0!
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance5
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraLabel5.Location = New System.Drawing.Point(566, 1)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Padding = New System.Drawing.Size(4, 0)
        Me.UltraLabel5.Size = New System.Drawing.Size(162, 34)
        Me.UltraLabel5.TabIndex = 509
        Me.UltraLabel5.Text = "Celková cena (s DPH)"
        '
        'lblCelkemsDPH
        '
        lblCelkemsDPH_DesignTime_Appearance.FontData.BoldAsString = "True"
        lblCelkemsDPH_DesignTime_Appearance.FontData.SizeInPoints = 11.0!
        lblCelkemsDPH_DesignTime_Appearance.TextHAlignAsString = "Right"
        lblCelkemsDPH_DesignTime_Appearance.TextVAlignAsString = "Middle"
        Me.lblCelkemsDPH.Appearance = lblCelkemsDPH_DesignTime_Appearance
        Me.lblCelkemsDPH.AutoSize = True
        Me.lblCelkemsDPH.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCelkemsDPH.Location = New System.Drawing.Point(728, 1)
        Me.lblCelkemsDPH.Name = "lblCelkemsDPH"
        Me.lblCelkemsDPH.Padding = New System.Drawing.Size(4, 0)
        Me.lblCelkemsDPH.Size = New System.Drawing.Size(74, 34)
        Me.lblCelkemsDPH.TabIndex = 1
        Me.lblCelkemsDPH.Text = "0 000.00"
        '
        'lblMena
        '
        lblMena_DesignTime_Appearance.FontData.SizeInPoints = 11.0!
        lblMena_DesignTime_Appearance.TextHAlignAsString = "Center"
        lblMena_DesignTime_Appearance.TextVAlignAsString = "Middle"
        Me.lblMena.Appearance = lblMena_DesignTime_Appearance
        Me.lblMena.AutoSize = True
        Me.lblMena.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblMena.Location = New System.Drawing.Point(802, 1)
        Me.lblMena.Name = "lblMena"
        Me.lblMena.Padding = New System.Drawing.Size(4, 0)
        Me.lblMena.Size = New System.Drawing.Size(44, 34)
        Me.lblMena.TabIndex = 511
        Me.lblMena.Text = "CZK"
        '
        'UltraLabel8
        '
        UltraLabel8_DesignTime_Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel8.Appearance = UltraLabel8_DesignTime_Appearance
        Me.UltraLabel8.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel8.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(846, 1)
        Me.UltraLabel8.TabIndex = 512
        Me.UltraLabel8.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel2_Toolbars_Dock_Area_Left
        '
        Me._Panel2_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel2_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel2_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel2_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel2_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 25)
        Me._Panel2_Toolbars_Dock_Area_Left.Name = "_Panel2_Toolbars_Dock_Area_Left"
        Me._Panel2_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 366)
        Me._Panel2_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel2
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar7.DockedColumn = 0
        UltraToolbar7.DockedRow = 0
        UltraToolbar7.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool271, ButtonTool272})
        UltraToolbar7.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        UltraToolbar7.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar7})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.None
        Appearance22.Image = My.Resources.Resources.expand_161
        ButtonTool11.SharedPropsInternal.AppearancesSmall.Appearance = Appearance22
        ButtonTool11.SharedPropsInternal.Caption = "Všechny"
        Appearance2.Image = My.Resources.Resources.collapse_16
        ButtonTool12.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool12.SharedPropsInternal.Caption = "Žádné"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12})
        '
        '_Panel2_Toolbars_Dock_Area_Right
        '
        Me._Panel2_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel2_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel2_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel2_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel2_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(846, 25)
        Me._Panel2_Toolbars_Dock_Area_Right.Name = "_Panel2_Toolbars_Dock_Area_Right"
        Me._Panel2_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 366)
        Me._Panel2_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel2_Toolbars_Dock_Area_Top
        '
        Me._Panel2_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel2_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel2_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel2_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel2_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel2_Toolbars_Dock_Area_Top.Name = "_Panel2_Toolbars_Dock_Area_Top"
        Me._Panel2_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(846, 25)
        Me._Panel2_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel2_Toolbars_Dock_Area_Bottom
        '
        Me._Panel2_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel2_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel2_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel2_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel2_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 391)
        Me._Panel2_Toolbars_Dock_Area_Bottom.Name = "_Panel2_Toolbars_Dock_Area_Bottom"
        Me._Panel2_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(846, 0)
        Me._Panel2_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'chkVyskladnit
        '
        Me.chkVyskladnit.Checked = True
        Me.chkVyskladnit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVyskladnit.Location = New System.Drawing.Point(12, 14)
        Me.chkVyskladnit.Name = "chkVyskladnit"
        Me.chkVyskladnit.Size = New System.Drawing.Size(335, 20)
        Me.chkVyskladnit.TabIndex = 282
        Me.chkVyskladnit.Tag = "<LS:2503#>"
        Me.chkVyskladnit.Text = "Položky typu 'zboží' automaticky vyskladnit/naskladnit"
        Me.chkVyskladnit.Visible = False
        '
        'UltraLabel7
        '
        UltraLabel7_DesignTime_Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraLabel7_DesignTime_Appearance.BackColor2 = System.Drawing.Color.SteelBlue
        UltraLabel7_DesignTime_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Me.UltraLabel7.Appearance = UltraLabel7_DesignTime_Appearance
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(846, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.cboDruhDokladu)
        Me.Panel1.Controls.Add(Me.nmProcenta)
        Me.Panel1.Controls.Add(Me.optCenaPrirazkou)
        Me.Panel1.Controls.Add(Me.optCenaStandart)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(846, 37)
        Me.Panel1.TabIndex = 435
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel1_DesignTime_Appearance.TextHAlignAsString = "Right"
        UltraLabel1_DesignTime_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = UltraLabel1_DesignTime_Appearance
        Me.UltraLabel1.Location = New System.Drawing.Point(586, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(100, 21)
        Me.UltraLabel1.TabIndex = 508
        Me.UltraLabel1.Text = "Druh dokladu:"
        '
        'UltraLabel3
        '
        UltraLabel3_DesignTime_Appearance.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = UltraLabel3_DesignTime_Appearance
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(565, 9)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(28, 18)
        Me.UltraLabel3.TabIndex = 505
        Me.UltraLabel3.Text = "%"
        '
        'cboDruhDokladu
        '
        Me.cboDruhDokladu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDruhDokladu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDruhDokladu.Location = New System.Drawing.Point(692, 8)
        Me.cboDruhDokladu.Name = "cboDruhDokladu"
        Me.cboDruhDokladu.Size = New System.Drawing.Size(144, 21)
        Me.cboDruhDokladu.TabIndex = 507
        '
        'nmProcenta
        '
        Me.nmProcenta.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nmProcenta.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.nmProcenta.FormatString = "#0.00"
        Me.nmProcenta.Location = New System.Drawing.Point(490, 8)
        Me.nmProcenta.MaskInput = "-nn.nn"
        Me.nmProcenta.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nmProcenta.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nmProcenta.Name = "nmProcenta"
        Me.nmProcenta.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmProcenta.Size = New System.Drawing.Size(69, 19)
        Me.nmProcenta.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmProcenta.TabIndex = 506
        Me.nmProcenta.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.nmProcenta.TabStop = False
        '
        'optCenaPrirazkou
        '
        Me.optCenaPrirazkou.Location = New System.Drawing.Point(254, 6)
        Me.optCenaPrirazkou.Name = "optCenaPrirazkou"
        Me.optCenaPrirazkou.Size = New System.Drawing.Size(236, 24)
        Me.optCenaPrirazkou.TabIndex = 1
        Me.optCenaPrirazkou.Text = "Vypočítat cenu z nákupní ceny + přirážka:"
        Me.optCenaPrirazkou.UseVisualStyleBackColor = True
        '
        'optCenaStandart
        '
        Me.optCenaStandart.Checked = True
        Me.optCenaStandart.Location = New System.Drawing.Point(12, 6)
        Me.optCenaStandart.Name = "optCenaStandart"
        Me.optCenaStandart.Size = New System.Drawing.Size(222, 24)
        Me.optCenaStandart.TabIndex = 0
        Me.optCenaStandart.TabStop = True
        Me.optCenaStandart.Text = "Vypočítat standartní cenu zákazníka"
        Me.optCenaStandart.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.chkVyskladnit)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 476)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(846, 44)
        Me.Panel6.TabIndex = 434
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnOK.Appearance = Appearance1
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnOK.Location = New System.Drawing.Point(686, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 281
        Me.btnOK.Tag = "<LS:2504#>"
        Me.btnOK.Text = "OK"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(764, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 280
        Me.BtnStorno.Tag = "<LS:2505#>"
        Me.BtnStorno.Text = "Storno"
        '
        'btnZmenitZakaznika
        '
        Me.btnZmenitZakaznika.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZmenitZakaznika.Location = New System.Drawing.Point(715, 7)
        Me.btnZmenitZakaznika.Name = "btnZmenitZakaznika"
        Me.btnZmenitZakaznika.Size = New System.Drawing.Size(121, 28)
        Me.btnZmenitZakaznika.TabIndex = 439
        Me.btnZmenitZakaznika.Text = "Změnit odběratele"
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Vytvořit doklad z přijatého dokladu"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 9, 18, 13, 10, 24, 930)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 9, 18, 13, 10, 24, 930)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Vytvoření výdejky/dodacího listu z přijatého dokladu"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Copy_Progress_Green
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(846, 48)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 438
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.v5000
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'frmCopyDokladOptions2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 520)
        Me.Controls.Add(Me.btnZmenitZakaznika)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Name = "frmCopyDokladOptions2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kopírovat doklad"
        Me.Panel2.ResumeLayout(False)
        CType(Me.lstItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVyskladnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboDruhDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmProcenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lstItems As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents _Panel2_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel2_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel2_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel2_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents chkVyskladnit As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents optCenaPrirazkou As System.Windows.Forms.RadioButton
    Friend WithEvents optCenaStandart As System.Windows.Forms.RadioButton
    Public WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmProcenta As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents btnZmenitZakaznika As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDruhDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCelkemBezDPH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCelkemsDPH As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pgPrepocet As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
End Class
