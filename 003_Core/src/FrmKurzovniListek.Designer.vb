Partial Class FrmKurzovniListek
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmKurzovniListek))
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Synaptic_Kurzy_Platne4 = New Synaptic_Kurzy_Platne
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Synaptic_Kurzy1 = New Synaptic_Kurzy
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraMonthViewMulti1 = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.UltraCalendarInfo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLook1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Synaptic_Kurzy_Ochranne1 = New Synaptic_Kurzy_Ochranne
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.chkUseLastDayPrevPeriod = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDynamicke = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnTydenniKurz = New System.Windows.Forms.Panel
        Me.cboTydenni_Tyden = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.cboTydenni_Rok = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.btnPrev = New Infragistics.Win.Misc.UltraButton
        Me.btnAktual = New Infragistics.Win.Misc.UltraButton
        Me.btnNext = New Infragistics.Win.Misc.UltraButton
        Me.pnRocniKurz = New System.Windows.Forms.Panel
        Me.cboRocni_Rok = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.pnKvartalniKurz = New System.Windows.Forms.Panel
        Me.cboKvartalni_Kvartal = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.cboKvartalni_Rok = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.pnMesicniKurz = New System.Windows.Forms.Panel
        Me.cboMesicni_Mesic = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.cboMesicni_Rok = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.pnDenniKurz = New System.Windows.Forms.Panel
        Me.dtDenniKurz = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.CboTypKurzu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl11.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.chkUseLastDayPrevPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDynamicke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnTydenniKurz.SuspendLayout()
        CType(Me.cboTydenni_Tyden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTydenni_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnRocniKurz.SuspendLayout()
        CType(Me.cboRocni_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnKvartalniKurz.SuspendLayout()
        CType(Me.cboKvartalni_Kvartal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboKvartalni_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMesicniKurz.SuspendLayout()
        CType(Me.cboMesicni_Mesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMesicni_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnDenniKurz.SuspendLayout()
        CType(Me.dtDenniKurz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTypKurzu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Synaptic_Kurzy_Platne4)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(708, 279)
        '
        'Synaptic_Kurzy_Platne4
        '
        Me.Synaptic_Kurzy_Platne4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Kurzy_Platne4.Location = New System.Drawing.Point(0, 0)
        Me.Synaptic_Kurzy_Platne4.Name = "Synaptic_Kurzy_Platne4"
        Me.Synaptic_Kurzy_Platne4.Obdobi = Core.Periody.Enums.Perioda.Rok
        Me.Synaptic_Kurzy_Platne4.Size = New System.Drawing.Size(708, 279)
        Me.Synaptic_Kurzy_Platne4.TabIndex = 1
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Synaptic_Kurzy1)
        Me.UltraTabPageControl10.Controls.Add(Me.Splitter1)
        Me.UltraTabPageControl10.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(708, 279)
        '
        'Synaptic_Kurzy1
        '
        Me.Synaptic_Kurzy1.BackColor = System.Drawing.Color.Silver
        Me.Synaptic_Kurzy1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Kurzy1.Location = New System.Drawing.Point(145, 0)
        Me.Synaptic_Kurzy1.Name = "Synaptic_Kurzy1"
        Me.Synaptic_Kurzy1.Size = New System.Drawing.Size(563, 279)
        Me.Synaptic_Kurzy1.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Silver
        Me.Splitter1.Location = New System.Drawing.Point(142, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 279)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.UltraMonthViewMulti1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(142, 279)
        Me.Panel3.TabIndex = 5
        '
        'UltraMonthViewMulti1
        '
        Me.UltraMonthViewMulti1.BackColor = System.Drawing.SystemColors.Window
        Me.UltraMonthViewMulti1.CalendarInfo = Me.UltraCalendarInfo1
        Me.UltraMonthViewMulti1.CalendarLook = Me.UltraCalendarLook1
        Me.UltraMonthViewMulti1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraMonthViewMulti1.Location = New System.Drawing.Point(0, 0)
        Me.UltraMonthViewMulti1.MonthDimensions = New System.Drawing.Size(1, 2)
        Me.UltraMonthViewMulti1.Name = "UltraMonthViewMulti1"
        Me.UltraMonthViewMulti1.Size = New System.Drawing.Size(142, 248)
        Me.UltraMonthViewMulti1.TabIndex = 4
        '
        'UltraCalendarInfo1
        '
        Me.UltraCalendarInfo1.DataBindingsForAppointments.BindingContextControl = Me
        Me.UltraCalendarInfo1.DataBindingsForOwners.BindingContextControl = Me
        '
        'UltraCalendarLook1
        '
        Me.UltraCalendarLook1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Office2010
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.Synaptic_Kurzy_Ochranne1)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(708, 279)
        '
        'Synaptic_Kurzy_Ochranne1
        '
        Me.Synaptic_Kurzy_Ochranne1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Kurzy_Ochranne1.Location = New System.Drawing.Point(0, 0)
        Me.Synaptic_Kurzy_Ochranne1.Name = "Synaptic_Kurzy_Ochranne1"
        Me.Synaptic_Kurzy_Ochranne1.Size = New System.Drawing.Size(708, 279)
        Me.Synaptic_Kurzy_Ochranne1.TabIndex = 0
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl3.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl3.Size = New System.Drawing.Size(710, 300)
        Me.UltraTabControl3.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005Toolbox
        Me.UltraTabControl3.TabIndex = 342
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Text = "Kurzy - Aktuální"
        UltraTab2.TabPage = Me.UltraTabPageControl10
        UltraTab2.Tag = "<LS:643#>"
        UltraTab2.Text = "Kurzy - ČNB"
        UltraTab3.TabPage = Me.UltraTabPageControl11
        UltraTab3.Tag = "<LS:644#>"
        UltraTab3.Text = "Ochranné koeficienty"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl3.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(708, 279)
        '
        'UltraLabel1
        '
        Appearance34.TextHAlignAsString = "Right"
        Appearance34.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance34
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel1.Location = New System.Drawing.Point(10, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(84, 20)
        Me.UltraLabel1.TabIndex = 344
        Me.UltraLabel1.Text = "Používaný kurz:"
        Me.UltraLabel1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.chkUseLastDayPrevPeriod)
        Me.Panel6.Controls.Add(Me.chkDynamicke)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 396)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(720, 44)
        Me.Panel6.TabIndex = 430
        '
        'chkUseLastDayPrevPeriod
        '
        Me.chkUseLastDayPrevPeriod.Location = New System.Drawing.Point(215, 9)
        Me.chkUseLastDayPrevPeriod.Name = "chkUseLastDayPrevPeriod"
        Me.chkUseLastDayPrevPeriod.Size = New System.Drawing.Size(284, 25)
        Me.chkUseLastDayPrevPeriod.TabIndex = 10
        Me.chkUseLastDayPrevPeriod.Text = "Poslední den předchozího období"
        '
        'chkDynamicke
        '
        Me.chkDynamicke.Location = New System.Drawing.Point(12, 9)
        Me.chkDynamicke.Name = "chkDynamicke"
        Me.chkDynamicke.Size = New System.Drawing.Size(188, 25)
        Me.chkDynamicke.TabIndex = 9
        Me.chkDynamicke.Text = "Dynamický kurzovní lístek"
        '
        'UltraLabel7
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraLabel7.Appearance = Appearance2
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(720, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(638, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = ""
        Me.BtnStorno.Text = "Zavřít"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnTydenniKurz)
        Me.Panel1.Controls.Add(Me.btnPrev)
        Me.Panel1.Controls.Add(Me.btnAktual)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Controls.Add(Me.pnRocniKurz)
        Me.Panel1.Controls.Add(Me.pnKvartalniKurz)
        Me.Panel1.Controls.Add(Me.pnMesicniKurz)
        Me.Panel1.Controls.Add(Me.pnDenniKurz)
        Me.Panel1.Controls.Add(Me.CboTypKurzu)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(720, 40)
        Me.Panel1.TabIndex = 431
        '
        'pnTydenniKurz
        '
        Me.pnTydenniKurz.Controls.Add(Me.cboTydenni_Tyden)
        Me.pnTydenniKurz.Controls.Add(Me.UltraLabel3)
        Me.pnTydenniKurz.Controls.Add(Me.cboTydenni_Rok)
        Me.pnTydenniKurz.Controls.Add(Me.UltraLabel4)
        Me.pnTydenniKurz.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnTydenniKurz.Location = New System.Drawing.Point(853, 10)
        Me.pnTydenniKurz.Name = "pnTydenniKurz"
        Me.pnTydenniKurz.Size = New System.Drawing.Size(180, 20)
        Me.pnTydenniKurz.TabIndex = 356
        '
        'cboTydenni_Tyden
        '
        Me.cboTydenni_Tyden.AutoSize = False
        Me.cboTydenni_Tyden.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboTydenni_Tyden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTydenni_Tyden.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboTydenni_Tyden.Location = New System.Drawing.Point(121, 0)
        Me.cboTydenni_Tyden.Name = "cboTydenni_Tyden"
        Me.cboTydenni_Tyden.Size = New System.Drawing.Size(59, 20)
        Me.cboTydenni_Tyden.TabIndex = 353
        '
        'UltraLabel3
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel3.Location = New System.Drawing.Point(84, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(37, 20)
        Me.UltraLabel3.TabIndex = 351
        Me.UltraLabel3.Text = "Týden"
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'cboTydenni_Rok
        '
        Me.cboTydenni_Rok.AutoSize = False
        Me.cboTydenni_Rok.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboTydenni_Rok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cboTydenni_Rok.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboTydenni_Rok.Location = New System.Drawing.Point(30, 0)
        Me.cboTydenni_Rok.Name = "cboTydenni_Rok"
        Me.cboTydenni_Rok.Size = New System.Drawing.Size(54, 20)
        Me.cboTydenni_Rok.TabIndex = 352
        '
        'UltraLabel4
        '
        Appearance37.TextHAlignAsString = "Right"
        Appearance37.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance37
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel4.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(30, 20)
        Me.UltraLabel4.TabIndex = 350
        Me.UltraLabel4.Text = "Rok:"
        Me.UltraLabel4.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'btnPrev
        '
        Me.btnPrev.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnPrev.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPrev.Location = New System.Drawing.Point(599, 10)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.ShowOutline = False
        Me.btnPrev.Size = New System.Drawing.Size(29, 20)
        Me.btnPrev.TabIndex = 354
        Me.btnPrev.Tag = ""
        Me.btnPrev.Text = "<"
        '
        'btnAktual
        '
        Me.btnAktual.AutoSize = True
        Me.btnAktual.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnAktual.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAktual.Location = New System.Drawing.Point(628, 10)
        Me.btnAktual.Name = "btnAktual"
        Me.btnAktual.ShowOutline = False
        Me.btnAktual.Size = New System.Drawing.Size(53, 20)
        Me.btnAktual.TabIndex = 355
        Me.btnAktual.Tag = ""
        Me.btnAktual.Text = "Aktuální"
        '
        'btnNext
        '
        Me.btnNext.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNext.Location = New System.Drawing.Point(681, 10)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.ShowOutline = False
        Me.btnNext.Size = New System.Drawing.Size(29, 20)
        Me.btnNext.TabIndex = 353
        Me.btnNext.Tag = ""
        Me.btnNext.Text = ">"
        '
        'pnRocniKurz
        '
        Me.pnRocniKurz.Controls.Add(Me.cboRocni_Rok)
        Me.pnRocniKurz.Controls.Add(Me.UltraLabel12)
        Me.pnRocniKurz.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnRocniKurz.Location = New System.Drawing.Point(766, 10)
        Me.pnRocniKurz.Name = "pnRocniKurz"
        Me.pnRocniKurz.Size = New System.Drawing.Size(87, 20)
        Me.pnRocniKurz.TabIndex = 348
        '
        'cboRocni_Rok
        '
        Me.cboRocni_Rok.AutoSize = False
        Me.cboRocni_Rok.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboRocni_Rok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboRocni_Rok.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboRocni_Rok.Location = New System.Drawing.Point(30, 0)
        Me.cboRocni_Rok.Name = "cboRocni_Rok"
        Me.cboRocni_Rok.Size = New System.Drawing.Size(57, 20)
        Me.cboRocni_Rok.TabIndex = 355
        '
        'UltraLabel12
        '
        Appearance28.TextHAlignAsString = "Right"
        Appearance28.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance28
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel12.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(30, 20)
        Me.UltraLabel12.TabIndex = 354
        Me.UltraLabel12.Text = "Rok:"
        Me.UltraLabel12.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'pnKvartalniKurz
        '
        Me.pnKvartalniKurz.Controls.Add(Me.cboKvartalni_Kvartal)
        Me.pnKvartalniKurz.Controls.Add(Me.UltraLabel10)
        Me.pnKvartalniKurz.Controls.Add(Me.cboKvartalni_Rok)
        Me.pnKvartalniKurz.Controls.Add(Me.UltraLabel11)
        Me.pnKvartalniKurz.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnKvartalniKurz.Location = New System.Drawing.Point(586, 10)
        Me.pnKvartalniKurz.Name = "pnKvartalniKurz"
        Me.pnKvartalniKurz.Size = New System.Drawing.Size(180, 20)
        Me.pnKvartalniKurz.TabIndex = 347
        '
        'cboKvartalni_Kvartal
        '
        Me.cboKvartalni_Kvartal.AutoSize = False
        Me.cboKvartalni_Kvartal.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboKvartalni_Kvartal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboKvartalni_Kvartal.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboKvartalni_Kvartal.Location = New System.Drawing.Point(124, 0)
        Me.cboKvartalni_Kvartal.Name = "cboKvartalni_Kvartal"
        Me.cboKvartalni_Kvartal.Size = New System.Drawing.Size(56, 20)
        Me.cboKvartalni_Kvartal.TabIndex = 353
        '
        'UltraLabel10
        '
        Appearance30.TextHAlignAsString = "Right"
        Appearance30.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance30
        Me.UltraLabel10.AutoSize = True
        Me.UltraLabel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel10.Location = New System.Drawing.Point(84, 0)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(40, 20)
        Me.UltraLabel10.TabIndex = 351
        Me.UltraLabel10.Text = "Kvartál"
        Me.UltraLabel10.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'cboKvartalni_Rok
        '
        Me.cboKvartalni_Rok.AutoSize = False
        Me.cboKvartalni_Rok.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboKvartalni_Rok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cboKvartalni_Rok.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboKvartalni_Rok.Location = New System.Drawing.Point(30, 0)
        Me.cboKvartalni_Rok.Name = "cboKvartalni_Rok"
        Me.cboKvartalni_Rok.Size = New System.Drawing.Size(54, 20)
        Me.cboKvartalni_Rok.TabIndex = 352
        '
        'UltraLabel11
        '
        Appearance31.TextHAlignAsString = "Right"
        Appearance31.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance31
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel11.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(30, 20)
        Me.UltraLabel11.TabIndex = 350
        Me.UltraLabel11.Text = "Rok:"
        Me.UltraLabel11.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'pnMesicniKurz
        '
        Me.pnMesicniKurz.Controls.Add(Me.cboMesicni_Mesic)
        Me.pnMesicniKurz.Controls.Add(Me.UltraLabel9)
        Me.pnMesicniKurz.Controls.Add(Me.cboMesicni_Rok)
        Me.pnMesicniKurz.Controls.Add(Me.UltraLabel8)
        Me.pnMesicniKurz.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnMesicniKurz.Location = New System.Drawing.Point(346, 10)
        Me.pnMesicniKurz.Name = "pnMesicniKurz"
        Me.pnMesicniKurz.Size = New System.Drawing.Size(240, 20)
        Me.pnMesicniKurz.TabIndex = 346
        '
        'cboMesicni_Mesic
        '
        Me.cboMesicni_Mesic.AutoSize = False
        Me.cboMesicni_Mesic.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboMesicni_Mesic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboMesicni_Mesic.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboMesicni_Mesic.Location = New System.Drawing.Point(124, 0)
        Me.cboMesicni_Mesic.Name = "cboMesicni_Mesic"
        Me.cboMesicni_Mesic.Size = New System.Drawing.Size(116, 20)
        Me.cboMesicni_Mesic.TabIndex = 349
        '
        'UltraLabel9
        '
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance35
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel9.Location = New System.Drawing.Point(84, 0)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(40, 20)
        Me.UltraLabel9.TabIndex = 347
        Me.UltraLabel9.Text = "Měsíc:"
        Me.UltraLabel9.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'cboMesicni_Rok
        '
        Me.cboMesicni_Rok.AutoSize = False
        Me.cboMesicni_Rok.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cboMesicni_Rok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cboMesicni_Rok.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboMesicni_Rok.Location = New System.Drawing.Point(30, 0)
        Me.cboMesicni_Rok.Name = "cboMesicni_Rok"
        Me.cboMesicni_Rok.Size = New System.Drawing.Size(54, 20)
        Me.cboMesicni_Rok.TabIndex = 348
        '
        'UltraLabel8
        '
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance36
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel8.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(30, 20)
        Me.UltraLabel8.TabIndex = 346
        Me.UltraLabel8.Text = "Rok:"
        Me.UltraLabel8.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'pnDenniKurz
        '
        Me.pnDenniKurz.Controls.Add(Me.dtDenniKurz)
        Me.pnDenniKurz.Controls.Add(Me.UltraLabel5)
        Me.pnDenniKurz.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnDenniKurz.Location = New System.Drawing.Point(224, 10)
        Me.pnDenniKurz.Name = "pnDenniKurz"
        Me.pnDenniKurz.Size = New System.Drawing.Size(122, 20)
        Me.pnDenniKurz.TabIndex = 345
        '
        'dtDenniKurz
        '
        Me.dtDenniKurz.AutoSize = False
        Me.dtDenniKurz.DateButtons.Add(DateButton1)
        Me.dtDenniKurz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtDenniKurz.Location = New System.Drawing.Point(41, 0)
        Me.dtDenniKurz.Name = "dtDenniKurz"
        Me.dtDenniKurz.NonAutoSizeHeight = 0
        Me.dtDenniKurz.Size = New System.Drawing.Size(81, 20)
        Me.dtDenniKurz.TabIndex = 0
        Me.dtDenniKurz.Value = New Date(2011, 7, 26, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Appearance32.TextHAlignAsString = "Right"
        Appearance32.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance32
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraLabel5.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(41, 20)
        Me.UltraLabel5.TabIndex = 345
        Me.UltraLabel5.Text = "Datum:"
        Me.UltraLabel5.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'CboTypKurzu
        '
        Me.CboTypKurzu.AutoSize = False
        Me.CboTypKurzu.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.CboTypKurzu.Dock = System.Windows.Forms.DockStyle.Left
        Me.CboTypKurzu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboTypKurzu.Location = New System.Drawing.Point(94, 10)
        Me.CboTypKurzu.Name = "CboTypKurzu"
        Me.CboTypKurzu.Size = New System.Drawing.Size(130, 20)
        Me.CboTypKurzu.TabIndex = 352
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraTabControl3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 86)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(720, 310)
        Me.Panel2.TabIndex = 432
        '
        'UltraLabel2
        '
        Appearance33.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance33.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraLabel2.Appearance = Appearance33
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 85)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(720, 1)
        Me.UltraLabel2.TabIndex = 433
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Kurzovní lístek"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Nastavení aktuálních kurzů měn"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.GridLayout.Grid = Nothing
        Me.IxlezaCaption1.GridLayout.GUID = "123456789-456456445-ASDASDFSWEVDSDF-sDFRW"
        Me.IxlezaCaption1.GridLayout.HiddenColumns = ""
        Me.IxlezaCaption1.Image = CType(resources.GetObject("IxlezaCaption1.Image"), System.Drawing.Image)
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(720, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 348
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
        'FrmKurzovniListek
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(720, 440)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.MaximizeBox = False
        Me.Name = "FrmKurzovniListek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kurzovní lístek"
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.UltraMonthViewMulti1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl11.ResumeLayout(False)
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.chkUseLastDayPrevPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDynamicke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnTydenniKurz.ResumeLayout(False)
        Me.pnTydenniKurz.PerformLayout()
        CType(Me.cboTydenni_Tyden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTydenni_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnRocniKurz.ResumeLayout(False)
        Me.pnRocniKurz.PerformLayout()
        CType(Me.cboRocni_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnKvartalniKurz.ResumeLayout(False)
        Me.pnKvartalniKurz.PerformLayout()
        CType(Me.cboKvartalni_Kvartal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboKvartalni_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMesicniKurz.ResumeLayout(False)
        Me.pnMesicniKurz.PerformLayout()
        CType(Me.cboMesicni_Mesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMesicni_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnDenniKurz.ResumeLayout(False)
        Me.pnDenniKurz.PerformLayout()
        CType(Me.dtDenniKurz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTypKurzu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IxlezaCaption1 As IxlezaCaption
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnRocniKurz As System.Windows.Forms.Panel
    Friend WithEvents pnKvartalniKurz As System.Windows.Forms.Panel
    Friend WithEvents pnMesicniKurz As System.Windows.Forms.Panel
    Friend WithEvents pnDenniKurz As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dtDenniKurz As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboMesicni_Mesic As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboMesicni_Rok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboRocni_Rok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboKvartalni_Kvartal As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboKvartalni_Rok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboTypKurzu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents btnPrev As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAktual As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraMonthViewMulti1 As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pnTydenniKurz As System.Windows.Forms.Panel
    Friend WithEvents cboTydenni_Tyden As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboTydenni_Rok As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDynamicke As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUseLastDayPrevPeriod As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Synaptic_Kurzy1 As Synaptic_Kurzy
    Friend WithEvents UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents Synaptic_Kurzy_Platne4 As Synaptic_Kurzy_Platne
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents UltraCalendarInfo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents Synaptic_Kurzy_Ochranne1 As Synaptic_Kurzy_Ochranne
End Class
