Partial Class FrmUctoLikvidace
    Inherits System.Windows.Forms.Form

    Friend WithEvents Ucto_Denik_DPH1 As Ucto_Denik_DPH
    Friend WithEvents FrmUctoLikvidace_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents btnZamek As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblZamek As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AxCaption1 As AXCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabControl4 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents BtnPreuctovat As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ucto_Denik_Likvidace1 As Ucto_Denik_Likvidace
    Friend WithEvents BtnPrintHromadny As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ucto_Denik_Zustatky1 As Ucto_Denik_Zustatky
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim BtnPreuctovatAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim AppearanceTabHotTrackShared As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
        Dim UltraTab347 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim AppearanceTab347Shared As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab348 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGroupBox3ContentAreaAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim lblZamekAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim btnZamekAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraLabel2Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Ucto_Denik_Likvidace1 = New Core.Ucto_Denik_Likvidace()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Ucto_Denik_Zustatky1 = New Core.Ucto_Denik_Zustatky()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Ucto_Denik_DPH1 = New Core.Ucto_Denik_DPH()
        Me.BtnPreuctovat = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPrintHromadny = New Infragistics.Win.Misc.UltraButton()
        Me.FrmUctoLikvidace_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblZamek = New Infragistics.Win.Misc.UltraLabel()
        Me.btnZamek = New Infragistics.Win.Misc.UltraButton()
        Me.AxCaption1 = New Core.DBConnector.AXCaption()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.FrmUctoLikvidace_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl4.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Ucto_Denik_Likvidace1)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(838, 370)
        '
        'Ucto_Denik_Likvidace1
        '
        Me.Ucto_Denik_Likvidace1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ucto_Denik_Likvidace1.Location = New System.Drawing.Point(0, 0)
        Me.Ucto_Denik_Likvidace1.Name = "Ucto_Denik_Likvidace1"
        Me.Ucto_Denik_Likvidace1.Size = New System.Drawing.Size(838, 370)
        Me.Ucto_Denik_Likvidace1.TabIndex = 368
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Ucto_Denik_Zustatky1)
        Me.UltraTabPageControl5.Controls.Add(Me.TextBox1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(838, 370)
        '
        'Ucto_Denik_Zustatky1
        '
        Me.Ucto_Denik_Zustatky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ucto_Denik_Zustatky1.Location = New System.Drawing.Point(0, 0)
        Me.Ucto_Denik_Zustatky1.Name = "Ucto_Denik_Zustatky1"
        Me.Ucto_Denik_Zustatky1.Size = New System.Drawing.Size(838, 370)
        Me.Ucto_Denik_Zustatky1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.MaxLength = 500
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(838, 370)
        Me.TextBox1.TabIndex = 198
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Ucto_Denik_DPH1)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(838, 370)
        '
        'Ucto_Denik_DPH1
        '
        Me.Ucto_Denik_DPH1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ucto_Denik_DPH1.Location = New System.Drawing.Point(0, 0)
        Me.Ucto_Denik_DPH1.Name = "Ucto_Denik_DPH1"
        Me.Ucto_Denik_DPH1.Size = New System.Drawing.Size(838, 370)
        Me.Ucto_Denik_DPH1.TabIndex = 0
        '
        'BtnPreuctovat
        '
        Me.BtnPreuctovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        BtnPreuctovatAppearance.Image = Global.Core.My.Resources.Resources.Book_Dictionary_Refresh
        Me.BtnPreuctovat.Appearance = BtnPreuctovatAppearance
        Me.BtnPreuctovat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPreuctovat.Location = New System.Drawing.Point(107, 9)
        Me.BtnPreuctovat.Name = "BtnPreuctovat"
        Me.BtnPreuctovat.ShowOutline = False
        Me.BtnPreuctovat.Size = New System.Drawing.Size(154, 25)
        Me.BtnPreuctovat.TabIndex = 366
        Me.BtnPreuctovat.Tag = "<LS:524#>"
        Me.BtnPreuctovat.Text = "obnovit původní účtování"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(794, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 317
        Me.BtnStorno.Tag = "<LS:527#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPrint.Location = New System.Drawing.Point(716, 9)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.ShowOutline = False
        Me.BtnPrint.Size = New System.Drawing.Size(72, 25)
        Me.BtnPrint.TabIndex = 316
        Me.BtnPrint.Tag = "<LS:526#>"
        Me.BtnPrint.Text = "Tisk"
        '
        'BtnPrintHromadny
        '
        Me.BtnPrintHromadny.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrintHromadny.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnPrintHromadny.Location = New System.Drawing.Point(608, 9)
        Me.BtnPrintHromadny.Name = "BtnPrintHromadny"
        Me.BtnPrintHromadny.ShowOutline = False
        Me.BtnPrintHromadny.Size = New System.Drawing.Size(102, 25)
        Me.BtnPrintHromadny.TabIndex = 368
        Me.BtnPrintHromadny.Tag = "<LS:525#>"
        Me.BtnPrintHromadny.Text = "Tisk hromadný"
        Me.BtnPrintHromadny.Visible = False
        '
        'FrmUctoLikvidace_Fill_Panel
        '
        Me.FrmUctoLikvidace_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.FrmUctoLikvidace_Fill_Panel.Controls.Add(Me.UltraGroupBox2)
        Me.FrmUctoLikvidace_Fill_Panel.Controls.Add(Me.Panel2)
        Me.FrmUctoLikvidace_Fill_Panel.Controls.Add(Me.UltraGroupBox3)
        Me.FrmUctoLikvidace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmUctoLikvidace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmUctoLikvidace_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.FrmUctoLikvidace_Fill_Panel.Name = "FrmUctoLikvidace_Fill_Panel"
        Me.FrmUctoLikvidace_Fill_Panel.Padding = New System.Windows.Forms.Padding(15)
        Me.FrmUctoLikvidace_Fill_Panel.Size = New System.Drawing.Size(876, 486)
        Me.FrmUctoLikvidace_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox2
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox2.Appearance = Appearance1
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox2.ContentAreaAppearance = Appearance4
        Me.UltraGroupBox2.ContentPadding.Top = 3
        Me.UltraGroupBox2.Controls.Add(Me.UltraTabControl4)
        Me.UltraGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox2.Location = New System.Drawing.Point(15, 15)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(846, 397)
        Me.UltraGroupBox2.TabIndex = 419
        Me.UltraGroupBox2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraTabControl4
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.WindowsVistaHorizontal
        Appearance3.BorderColor = System.Drawing.Color.Transparent
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraTabControl4.ActiveTabAppearance = Appearance3
        Me.UltraTabControl4.AllowTabClosing = False
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.BorderColor2 = System.Drawing.Color.White
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.FontData.Name = "Tahoma"
        Me.UltraTabControl4.Appearance = Appearance6
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.Color.Transparent
        Appearance5.BorderColor2 = System.Drawing.Color.White
        Appearance5.BorderColor3DBase = System.Drawing.Color.White
        Me.UltraTabControl4.ClientAreaAppearance = Appearance5
        Me.UltraTabControl4.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        AppearanceTabHotTrackShared.Cursor = System.Windows.Forms.Cursors.Hand
        AppearanceTabHotTrackShared.FontData.UnderlineAsString = "True"
        AppearanceTabHotTrackShared.ForeColor = System.Drawing.Color.Gray
        Me.UltraTabControl4.HotTrackAppearance = AppearanceTabHotTrackShared
        Me.UltraTabControl4.Location = New System.Drawing.Point(3, 3)
        Me.UltraTabControl4.Name = "UltraTabControl4"
        Me.UltraTabControl4.NavigationStyle = Infragistics.Win.UltraWinTabControl.NavigationStyle.Browser
        Me.UltraTabControl4.ScrollButtons = Infragistics.Win.UltraWinTabs.TabScrollButtons.None
        Me.UltraTabControl4.ScrollButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl4.ShowButtonSeparators = True
        Me.UltraTabControl4.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraTabControl4.Size = New System.Drawing.Size(840, 391)
        Me.UltraTabControl4.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.WindowsVista
        Me.UltraTabControl4.TabButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraTabControl4.TabHeaderAreaAppearance = Appearance2
        Me.UltraTabControl4.TabIndex = 411
        Me.UltraTabControl4.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.ButtonsInHeaderAlignedWithTabs
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Tag = "<LS:520#>"
        UltraTab1.Text = "Zaúčtování položek"
        AppearanceTab347Shared.Image = Global.Core.My.Resources.Resources.FunctionHS
        UltraTab347.Appearance = AppearanceTab347Shared
        UltraTab347.TabPage = Me.UltraTabPageControl5
        UltraTab347.Tag = "<LS:521#>"
        UltraTab347.Text = "Zůstatky na účtech"
        UltraTab348.TabPage = Me.UltraTabPageControl6
        UltraTab348.Tag = "<LS:522#>"
        UltraTab348.Text = "Členění DPH"
        Me.UltraTabControl4.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab347, UltraTab348})
        Me.UltraTabControl4.TabStop = False
        Me.UltraTabControl4.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraTabControl4.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraTabControl4.UseMnemonics = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl4.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.WindowsVista
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(838, 370)
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(15, 412)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(846, 18)
        Me.Panel2.TabIndex = 421
        '
        'UltraGroupBox3
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.Gainsboro
        Me.UltraGroupBox3.Appearance = Appearance7
        UltraGroupBox3ContentAreaAppearance.BackColor = System.Drawing.Color.WhiteSmoke
        UltraGroupBox3ContentAreaAppearance.BackColor2 = System.Drawing.Color.WhiteSmoke
        UltraGroupBox3ContentAreaAppearance.BorderColor = System.Drawing.Color.Silver
        Me.UltraGroupBox3.ContentAreaAppearance = UltraGroupBox3ContentAreaAppearance
        Me.UltraGroupBox3.ContentPadding.Top = 3
        Me.UltraGroupBox3.Controls.Add(Me.lblZamek)
        Me.UltraGroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraGroupBox3.Location = New System.Drawing.Point(15, 430)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(846, 41)
        Me.UltraGroupBox3.TabIndex = 420
        Me.UltraGroupBox3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'lblZamek
        '
        lblZamekAppearance.BackColor = System.Drawing.Color.Transparent
        lblZamekAppearance.Image = Global.Core.My.Resources.Resources.Ucto_Lock
        lblZamekAppearance.TextHAlignAsString = "Center"
        lblZamekAppearance.TextVAlignAsString = "Middle"
        Me.lblZamek.Appearance = lblZamekAppearance
        Me.lblZamek.Location = New System.Drawing.Point(7, 6)
        Me.lblZamek.Name = "lblZamek"
        Me.lblZamek.Size = New System.Drawing.Size(770, 26)
        Me.lblZamek.TabIndex = 368
        '
        'btnZamek
        '
        Me.btnZamek.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        btnZamekAppearance.Image = Global.Core.My.Resources.Resources.Ucto_Lock
        Me.btnZamek.Appearance = btnZamekAppearance
        Me.btnZamek.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnZamek.Location = New System.Drawing.Point(10, 9)
        Me.btnZamek.Name = "btnZamek"
        Me.btnZamek.ShowOutline = False
        Me.btnZamek.Size = New System.Drawing.Size(91, 25)
        Me.btnZamek.TabIndex = 367
        Me.btnZamek.Tag = "<LS:523#>"
        Me.btnZamek.Text = "odemknout"
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "---"
        Me.AxCaption1.Description = "---"
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = Global.Core.My.Resources.Resources.Book_Dictionary_Write
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(876, 75)
        Me.AxCaption1.TabIndex = 372
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.btnZamek)
        Me.Panel1.Controls.Add(Me.BtnPreuctovat)
        Me.Panel1.Controls.Add(Me.BtnPrintHromadny)
        Me.Panel1.Controls.Add(Me.BtnPrint)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 561)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(876, 44)
        Me.Panel1.TabIndex = 373
        '
        'UltraLabel2
        '
        UltraLabel2Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraLabel2Appearance.BackColor2 = System.Drawing.Color.SteelBlue
        UltraLabel2Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Me.UltraLabel2.Appearance = UltraLabel2Appearance
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(876, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FrmUctoLikvidace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(876, 605)
        Me.Controls.Add(Me.FrmUctoLikvidace_Fill_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxCaption1)
        Me.Name = "FrmUctoLikvidace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Likvidace dokladu"
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.FrmUctoLikvidace_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl4.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
