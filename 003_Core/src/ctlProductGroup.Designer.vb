<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProductGroup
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddGroup")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnTools")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddGroup")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewFullList")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewFullList")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlProductGroup))
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Způsob hledání", Infragistics.Win.ToolTipImage.[Default], "Nastavení způsobu hledání v kartách (>|=Začíná, <|>=Obsahuje, <|=Končí na, |-|=Přesně)", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Zkopírovat číslo do schránky", Infragistics.Win.ToolTipImage.[Default], "Zkopírovat číslo do schránky", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Kliknutím můžete změnit dodavatele", Infragistics.Win.ToolTipImage.[Default], "Kliknutím můžete změnit dodavatele", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Hledat kartu skupiny", Infragistics.Win.ToolTipImage.[Default], "Hledat kartu skupiny", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nová karta skupiny", Infragistics.Win.ToolTipImage.[Default], "Nová karta skupiny", Infragistics.Win.DefaultableBoolean.[Default])
        Me.txtGroupCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraPanel1 = New Infragistics.Win.Misc.UltraPanel
        Me.lblName = New Infragistics.Win.Misc.UltraLabel
        Me.btnSearchMode = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraDropDownButton1 = New Infragistics.Win.Misc.UltraDropDownButton
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraPanel2 = New Infragistics.Win.Misc.UltraPanel
        Me.btnCopy = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.lblBrand = New Infragistics.Win.Misc.UltraLabel
        Me.lblBrandSeparator = New Infragistics.Win.Misc.UltraLabel
        Me.lblSupplier = New Infragistics.Win.Misc.UltraLabel
        Me.lblSupplierSeparator = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPanel3 = New Infragistics.Win.Misc.UltraPanel
        Me.btnSearch = New Infragistics.Win.Misc.UltraButton
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton
        Me.btnClear = New Infragistics.Win.Misc.UltraButton
        Me.btnShow = New Infragistics.Win.Misc.UltraButton
        Me.UltraPanel4 = New Infragistics.Win.Misc.UltraPanel
        Me._ctlProductGroup_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlProductGroup_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlProductGroup_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.txtGroupCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel1.ClientArea.SuspendLayout()
        Me.UltraPanel1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraPanel2.ClientArea.SuspendLayout()
        Me.UltraPanel2.SuspendLayout()
        Me.UltraPanel3.ClientArea.SuspendLayout()
        Me.UltraPanel3.SuspendLayout()
        Me.UltraPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtGroupCode
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.BackColor2 = System.Drawing.Color.Transparent
        Appearance4.BackColorAlpha = CType(3, Infragistics.Win.Alpha)
        Appearance4.BackColorDisabled = System.Drawing.Color.Transparent
        Appearance4.BackColorDisabled2 = System.Drawing.Color.Transparent
        Appearance4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance4.FontData.Name = "Arial"
        Me.txtGroupCode.Appearance = Appearance4
        Me.txtGroupCode.AutoSize = False
        Me.txtGroupCode.BackColor = System.Drawing.Color.Transparent
        Me.txtGroupCode.BorderStyle = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.txtGroupCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGroupCode.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGroupCode.Location = New System.Drawing.Point(0, 0)
        Me.txtGroupCode.Name = "txtGroupCode"
        Me.txtGroupCode.NullText = "Hledání čísla skupiny..."
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.SizeInPoints = 8.0!
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = Global.Core.My.Resources.Resources.serach_field_16c
        Appearance7.TextHAlignAsString = "Left"
        Me.txtGroupCode.NullTextAppearance = Appearance7
        Me.txtGroupCode.Size = New System.Drawing.Size(276, 25)
        Me.txtGroupCode.TabIndex = 0
        Me.txtGroupCode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraPanel1
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.UltraPanel1.Appearance = Appearance2
        Me.UltraPanel1.BorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        '
        'UltraPanel1.ClientArea
        '
        Me.UltraPanel1.ClientArea.Controls.Add(Me.lblName)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.btnSearchMode)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraLabel1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraDropDownButton1)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraPanel2)
        Me.UltraPanel1.ClientArea.Controls.Add(Me.UltraPanel4)
        Me.UltraPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPanel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel1.Name = "UltraPanel1"
        Me.UltraPanel1.Size = New System.Drawing.Size(552, 61)
        Me.UltraPanel1.TabIndex = 1
        Me.UltraPanel1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblName
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BackColor2 = System.Drawing.Color.Transparent
        Appearance10.FontData.Name = "Arial"
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblName.Appearance = Appearance10
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Location = New System.Drawing.Point(5, 25)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(369, 32)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Ložisko kola - 234235 mm (obsahuje neco nceo)"
        '
        'btnSearchMode
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColor2 = System.Drawing.Color.Transparent
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.FontData.SizeInPoints = 8.0!
        Appearance5.ForeColor = System.Drawing.Color.RoyalBlue
        Appearance5.Image = Global.Core.My.Resources.Resources.Options_16
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextVAlignAsString = "Middle"
        Me.btnSearchMode.Appearance = Appearance5
        Me.btnSearchMode.AutoSize = True
        Me.btnSearchMode.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnSearchMode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearchMode.Dock = System.Windows.Forms.DockStyle.Right
        Appearance11.FontData.UnderlineAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.btnSearchMode.HotTrackAppearance = Appearance11
        Me.btnSearchMode.Location = New System.Drawing.Point(374, 25)
        Me.btnSearchMode.Name = "btnSearchMode"
        Me.btnSearchMode.ShowFocusRect = False
        Me.btnSearchMode.ShowOutline = False
        Me.btnSearchMode.Size = New System.Drawing.Size(102, 32)
        Me.btnSearchMode.TabIndex = 11
        Me.btnSearchMode.TabStop = False
        Me.btnSearchMode.Text = "Číslo začíná (F2)"
        UltraToolTipInfo1.ToolTipText = "Způsob hledání"
        UltraToolTipInfo1.ToolTipTitle = "Nastavení způsobu hledání v kartách (>|=Začíná, <|>=Obsahuje, <|=Končí na, |-|=P" & _
            "řesně)"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnSearchMode, UltraToolTipInfo1)
        Me.btnSearchMode.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSearchMode.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel1
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Appearance6.ForeColor = System.Drawing.Color.Silver
        Appearance6.TextHAlignAsString = "Center"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance6
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraLabel1.Location = New System.Drawing.Point(476, 25)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(7, 32)
        Me.UltraLabel1.TabIndex = 12
        Me.UltraLabel1.Text = "|"
        '
        'UltraDropDownButton1
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Appearance17.BackColor2 = System.Drawing.Color.Transparent
        Appearance17.BorderColor = System.Drawing.Color.Transparent
        Appearance17.FontData.Name = "Arial"
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.UltraDropDownButton1.Appearance = Appearance17
        Me.UltraDropDownButton1.AutoSize = True
        Me.UltraDropDownButton1.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.UltraDropDownButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraDropDownButton1.Dock = System.Windows.Forms.DockStyle.Right
        Appearance13.ForeColor = System.Drawing.Color.RoyalBlue
        Me.UltraDropDownButton1.HotTrackAppearance = Appearance13
        Me.UltraDropDownButton1.Location = New System.Drawing.Point(483, 25)
        Me.UltraDropDownButton1.Name = "UltraDropDownButton1"
        Me.UltraDropDownButton1.PopupItemKey = "mnTools"
        Me.UltraDropDownButton1.PopupItemProvider = Me.UltraToolbarsManager1
        Me.UltraDropDownButton1.ShowFocusRect = False
        Me.UltraDropDownButton1.ShowOutline = False
        Me.UltraDropDownButton1.Size = New System.Drawing.Size(65, 32)
        Me.UltraDropDownButton1.Style = CType(1, Infragistics.Win.Misc.SplitButtonDisplayStyle)
        Me.UltraDropDownButton1.TabIndex = 4
        Me.UltraDropDownButton1.TabStop = False
        Me.UltraDropDownButton1.Text = "Možnosti"
        Me.UltraDropDownButton1.UseAppStyling = False
        Me.UltraDropDownButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraDropDownButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Appearance12.Image = Global.Core.My.Resources.Resources._New
        ButtonTool1.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool1.SharedPropsInternal.Caption = "Nová karta skupiny"
        ButtonTool1.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Appearance1.Image = Global.Core.My.Resources.Resources.Recycled_16
        ButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance1
        ButtonTool2.SharedPropsInternal.Caption = "Vymazat vybranou kartu"
        PopupMenuTool1.SharedPropsInternal.Caption = "mnTools"
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8, ButtonTool9, ButtonTool7})
        ButtonTool11.SharedPropsInternal.Caption = "Zobrazit kompletní seznam karet skupin (katalogové karty)"
        ButtonTool11.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, PopupMenuTool1, ButtonTool11})
        '
        'UltraPanel2
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraPanel2.Appearance = Appearance15
        '
        'UltraPanel2.ClientArea
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.txtGroupCode)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.btnCopy)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.UltraLabel6)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblBrand)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblBrandSeparator)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblSupplier)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.lblSupplierSeparator)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.UltraPanel3)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraPanel2.Location = New System.Drawing.Point(5, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(543, 25)
        Me.UltraPanel2.TabIndex = 1
        '
        'btnCopy
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.BackColor2 = System.Drawing.Color.Transparent
        Appearance8.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance8.TextVAlignAsString = "Middle"
        Me.btnCopy.Appearance = Appearance8
        Me.btnCopy.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnCopy.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCopy.Location = New System.Drawing.Point(276, 0)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShowFocusRect = False
        Me.btnCopy.ShowOutline = False
        Me.btnCopy.Size = New System.Drawing.Size(25, 25)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.TabStop = False
        UltraToolTipInfo2.ToolTipText = "Zkopírovat číslo do schránky"
        UltraToolTipInfo2.ToolTipTitle = "Zkopírovat číslo do schránky"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnCopy, UltraToolTipInfo2)
        Me.btnCopy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel6
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.BackColor2 = System.Drawing.Color.Transparent
        Appearance22.ForeColor = System.Drawing.Color.Silver
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance22
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraLabel6.Location = New System.Drawing.Point(301, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(7, 25)
        Me.UltraLabel6.TabIndex = 8
        Me.UltraLabel6.Text = "|"
        '
        'lblBrand
        '
        Appearance23.BackColor = System.Drawing.Color.Transparent
        Appearance23.BackColor2 = System.Drawing.Color.Transparent
        Appearance23.FontData.Name = "Arial"
        Appearance23.FontData.SizeInPoints = 9.0!
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance23.TextHAlignAsString = "Center"
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblBrand.Appearance = Appearance23
        Me.lblBrand.AutoSize = True
        Me.lblBrand.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblBrand.Location = New System.Drawing.Point(308, 0)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(90, 25)
        Me.lblBrand.TabIndex = 4
        Me.lblBrand.Text = "FEBI BILSTEIN"
        '
        'lblBrandSeparator
        '
        Appearance24.BackColor = System.Drawing.Color.Transparent
        Appearance24.BackColor2 = System.Drawing.Color.Transparent
        Appearance24.ForeColor = System.Drawing.Color.Silver
        Appearance24.TextHAlignAsString = "Center"
        Appearance24.TextVAlignAsString = "Middle"
        Me.lblBrandSeparator.Appearance = Appearance24
        Me.lblBrandSeparator.AutoSize = True
        Me.lblBrandSeparator.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblBrandSeparator.Location = New System.Drawing.Point(398, 0)
        Me.lblBrandSeparator.Name = "lblBrandSeparator"
        Me.lblBrandSeparator.Size = New System.Drawing.Size(7, 25)
        Me.lblBrandSeparator.TabIndex = 7
        Me.lblBrandSeparator.Text = "|"
        '
        'lblSupplier
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance25.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance25.BorderColor = System.Drawing.Color.Gainsboro
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 9.0!
        Appearance25.ForeColor = System.Drawing.Color.Black
        Appearance25.TextHAlignAsString = "Center"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblSupplier.Appearance = Appearance25
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.lblSupplier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSupplier.Dock = System.Windows.Forms.DockStyle.Right
        Appearance28.FontData.UnderlineAsString = "True"
        Appearance28.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblSupplier.HotTrackAppearance = Appearance28
        Me.lblSupplier.Location = New System.Drawing.Point(405, 0)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(31, 25)
        Me.lblSupplier.TabIndex = 5
        Me.lblSupplier.Text = "(CD)"
        UltraToolTipInfo3.ToolTipText = "Kliknutím můžete změnit dodavatele"
        UltraToolTipInfo3.ToolTipTitle = "Kliknutím můžete změnit dodavatele"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.lblSupplier, UltraToolTipInfo3)
        Me.lblSupplier.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblSupplier.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSupplierSeparator
        '
        Appearance29.BackColor = System.Drawing.Color.Transparent
        Appearance29.BackColor2 = System.Drawing.Color.Transparent
        Appearance29.ForeColor = System.Drawing.Color.Silver
        Appearance29.TextHAlignAsString = "Center"
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblSupplierSeparator.Appearance = Appearance29
        Me.lblSupplierSeparator.AutoSize = True
        Me.lblSupplierSeparator.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblSupplierSeparator.Location = New System.Drawing.Point(436, 0)
        Me.lblSupplierSeparator.Name = "lblSupplierSeparator"
        Me.lblSupplierSeparator.Size = New System.Drawing.Size(7, 25)
        Me.lblSupplierSeparator.TabIndex = 6
        Me.lblSupplierSeparator.Text = "|"
        '
        'UltraPanel3
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Appearance21.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraPanel3.Appearance = Appearance21
        Me.UltraPanel3.AutoSize = True
        '
        'UltraPanel3.ClientArea
        '
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnSearch)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnAdd)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnClear)
        Me.UltraPanel3.ClientArea.Controls.Add(Me.btnShow)
        Me.UltraPanel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraPanel3.Location = New System.Drawing.Point(443, 0)
        Me.UltraPanel3.Name = "UltraPanel3"
        Me.UltraPanel3.Size = New System.Drawing.Size(100, 25)
        Me.UltraPanel3.TabIndex = 3
        '
        'btnSearch
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BackColor2 = System.Drawing.Color.Transparent
        Appearance9.Image = Global.Core.My.Resources.Resources.Find_16
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.btnSearch.Appearance = Appearance9
        Me.btnSearch.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearch.Location = New System.Drawing.Point(0, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.ShowFocusRect = False
        Me.btnSearch.ShowOutline = False
        Me.btnSearch.Size = New System.Drawing.Size(25, 25)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.TabStop = False
        UltraToolTipInfo4.ToolTipText = "Hledat kartu skupiny"
        UltraToolTipInfo4.ToolTipTitle = "Hledat kartu skupiny"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnSearch, UltraToolTipInfo4)
        Me.btnSearch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAdd
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Appearance14.BackColor2 = System.Drawing.Color.Transparent
        Appearance14.Image = Global.Core.My.Resources.Resources.Sklad_Plus_16
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance14.TextVAlignAsString = "Middle"
        Me.btnAdd.Appearance = Appearance14
        Me.btnAdd.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAdd.Location = New System.Drawing.Point(25, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.ShowFocusRect = False
        Me.btnAdd.ShowOutline = False
        Me.btnAdd.Size = New System.Drawing.Size(25, 25)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.TabStop = False
        UltraToolTipInfo5.ToolTipText = "Nová karta skupiny"
        UltraToolTipInfo5.ToolTipTitle = "Nová karta skupiny"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.btnAdd, UltraToolTipInfo5)
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClear
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.BackColor2 = System.Drawing.Color.Transparent
        Appearance16.Image = Global.Core.My.Resources.Resources.close_16_c1
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Middle"
        Me.btnClear.Appearance = Appearance16
        Me.btnClear.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClear.Location = New System.Drawing.Point(50, 0)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.ShowFocusRect = False
        Me.btnClear.ShowOutline = False
        Me.btnClear.Size = New System.Drawing.Size(25, 25)
        Me.btnClear.TabIndex = 4
        Me.btnClear.TabStop = False
        Me.btnClear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnShow
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.BackColor2 = System.Drawing.Color.Transparent
        Appearance3.Image = Global.Core.My.Resources.Resources.Shortcut_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.btnShow.Appearance = Appearance3
        Me.btnShow.ButtonStyle = CType(4, Infragistics.Win.UIElementButtonStyle)
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShow.Location = New System.Drawing.Point(75, 0)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.ShowFocusRect = False
        Me.btnShow.ShowOutline = False
        Me.btnShow.Size = New System.Drawing.Size(25, 25)
        Me.btnShow.TabIndex = 0
        Me.btnShow.TabStop = False
        Me.btnShow.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraPanel4
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraPanel4.Appearance = Appearance19
        Me.UltraPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraPanel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraPanel4.Name = "UltraPanel4"
        Me.UltraPanel4.Size = New System.Drawing.Size(5, 57)
        Me.UltraPanel4.TabIndex = 5
        '
        '_ctlProductGroup_Toolbars_Dock_Area_Left
        '
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.Transparent
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.Name = "_ctlProductGroup_Toolbars_Dock_Area_Left"
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 61)
        Me._ctlProductGroup_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlProductGroup_Toolbars_Dock_Area_Right
        '
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.Transparent
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(552, 0)
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.Name = "_ctlProductGroup_Toolbars_Dock_Area_Right"
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 61)
        Me._ctlProductGroup_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlProductGroup_Toolbars_Dock_Area_Top
        '
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.Transparent
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.Name = "_ctlProductGroup_Toolbars_Dock_Area_Top"
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(552, 0)
        Me._ctlProductGroup_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlProductGroup_Toolbars_Dock_Area_Bottom
        '
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.Transparent
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 61)
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.Name = "_ctlProductGroup_Toolbars_Dock_Area_Bottom"
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(552, 0)
        Me._ctlProductGroup_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        Me.UltraToolTipManager1.DisplayStyle = CType(4, Infragistics.Win.ToolTipDisplayStyle)
        Me.UltraToolTipManager1.InitialDelay = 0
        '
        'ctlProductGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.UltraPanel1)
        Me.Controls.Add(Me._ctlProductGroup_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlProductGroup_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlProductGroup_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlProductGroup_Toolbars_Dock_Area_Bottom)
        Me.MinimumSize = New System.Drawing.Size(0, 55)
        Me.Name = "ctlProductGroup"
        Me.Size = New System.Drawing.Size(552, 61)
        CType(Me.txtGroupCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel1.ClientArea.ResumeLayout(False)
        Me.UltraPanel1.ClientArea.PerformLayout()
        Me.UltraPanel1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraPanel2.ClientArea.ResumeLayout(False)
        Me.UltraPanel2.ClientArea.PerformLayout()
        Me.UltraPanel2.ResumeLayout(False)
        Me.UltraPanel3.ClientArea.ResumeLayout(False)
        Me.UltraPanel3.ResumeLayout(False)
        Me.UltraPanel3.PerformLayout()
        Me.UltraPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtGroupCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel3 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnShow As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraDropDownButton1 As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lblBrand As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlProductGroup_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlProductGroup_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlProductGroup_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlProductGroup_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblSupplier As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBrandSeparator As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSupplierSeparator As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPanel4 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents btnSearchMode As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCopy As Infragistics.Win.Misc.UltraButton

End Class
