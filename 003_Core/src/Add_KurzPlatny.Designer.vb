Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule

Partial Class Add_KurzPlatny
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Kurz_CNB As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Mnozstvi As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Datum As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Public WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblDPHSazba As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Cbo_Mesic As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_Rok_Mesic As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CboCtvrtleti As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_Rok_Ctvrtleti As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_Rok_Rok As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents OptDenni As System.Windows.Forms.RadioButton
    Friend WithEvents OptMesicni As System.Windows.Forms.RadioButton
    Friend WithEvents OptCtvrtletni As System.Windows.Forms.RadioButton
    Friend WithEvents OptRocni As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblTyp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Kurz_Obchodni As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Add_KurzPlatny_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optTydenni As System.Windows.Forms.RadioButton
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nm_Tyden_Tyden As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_Tyden_Rok As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_KurzPlatny))
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Datum = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Cbo_Mesic = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nm_Rok_Mesic = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nm_Rok_Ctvrtleti = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.CboCtvrtleti = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Rok_Rok = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.nm_Tyden_Tyden = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.nm_Tyden_Rok = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Kurz_Obchodni = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Mnozstvi = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_Kurz_CNB = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.CboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.LblTyp = New Infragistics.Win.Misc.UltraLabel
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.OptDenni = New System.Windows.Forms.RadioButton
        Me.OptMesicni = New System.Windows.Forms.RadioButton
        Me.OptCtvrtletni = New System.Windows.Forms.RadioButton
        Me.OptRocni = New System.Windows.Forms.RadioButton
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Add_KurzPlatny_Fill_Panel = New System.Windows.Forms.Panel
        Me.optTydenni = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Cbo_Mesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Rok_Mesic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.nm_Rok_Ctvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboCtvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.nm_Rok_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.nm_Tyden_Tyden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Tyden_Rok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kurz_Obchodni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Mnozstvi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kurz_CNB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_KurzPlatny_Fill_Panel.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Datum)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Kurz_Obchodni)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Mnozstvi)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_Kurz_CNB)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.CboMena)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(338, 102)
        '
        'Datum
        '
        Me.Datum.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.Datum.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.Datum.DateButtons.Add(DateButton1)
        Me.Datum.Location = New System.Drawing.Point(90, 6)
        Me.Datum.Name = "Datum"
        Me.Datum.NonAutoSizeHeight = 23
        Me.Datum.Size = New System.Drawing.Size(127, 21)
        Me.Datum.TabIndex = 336
        Me.Datum.Value = resources.GetObject("Datum.Value")
        '
        'Label4
        '
        Appearance34.TextHAlignAsString = "Right"
        Appearance34.TextVAlignAsString = "Middle"
        Me.Label4.Appearance = Appearance34
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(86, 21)
        Me.Label4.TabIndex = 333
        Me.Label4.Tag = "<LS:619#>"
        Me.Label4.Text = "Datum :"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Cbo_Mesic)
        Me.UltraTabPageControl2.Controls.Add(Me.nm_Rok_Mesic)
        Me.UltraTabPageControl2.Controls.Add(Me.Label5)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDPHSazba)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(338, 102)
        '
        'Cbo_Mesic
        '
        Me.Cbo_Mesic.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.Cbo_Mesic.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.Cbo_Mesic.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_Mesic.Location = New System.Drawing.Point(194, 7)
        Me.Cbo_Mesic.Name = "Cbo_Mesic"
        Me.Cbo_Mesic.Size = New System.Drawing.Size(140, 19)
        Me.Cbo_Mesic.TabIndex = 52
        '
        'nm_Rok_Mesic
        '
        Me.nm_Rok_Mesic.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Rok_Mesic.FormatString = "####"
        Me.nm_Rok_Mesic.Location = New System.Drawing.Point(90, 8)
        Me.nm_Rok_Mesic.MaskInput = "nnnn"
        Me.nm_Rok_Mesic.MaxValue = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nm_Rok_Mesic.MinValue = New Decimal(New Integer() {1995, 0, 0, 0})
        Me.nm_Rok_Mesic.Name = "nm_Rok_Mesic"
        Me.nm_Rok_Mesic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_Mesic.Size = New System.Drawing.Size(58, 19)
        Me.nm_Rok_Mesic.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Rok_Mesic.TabIndex = 51
        Me.nm_Rok_Mesic.Value = New Decimal(New Integer() {1995, 0, 0, 0})
        '
        'Label5
        '
        Appearance41.TextHAlignAsString = "Right"
        Appearance41.TextVAlignAsString = "Middle"
        Me.Label5.Appearance = Appearance41
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(40, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 54
        Me.Label5.Tag = "<LS:626#>"
        Me.Label5.Text = "Rok :"
        '
        'lblDPHSazba
        '
        Appearance37.TextHAlignAsString = "Right"
        Me.lblDPHSazba.Appearance = Appearance37
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(135, 9)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(59, 20)
        Me.lblDPHSazba.TabIndex = 53
        Me.lblDPHSazba.Tag = "<LS:627#>"
        Me.lblDPHSazba.Text = "Měsíc :"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.nm_Rok_Ctvrtleti)
        Me.UltraTabPageControl3.Controls.Add(Me.Label6)
        Me.UltraTabPageControl3.Controls.Add(Me.CboCtvrtleti)
        Me.UltraTabPageControl3.Controls.Add(Me.Label7)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(338, 102)
        '
        'nm_Rok_Ctvrtleti
        '
        Me.nm_Rok_Ctvrtleti.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Rok_Ctvrtleti.FormatString = "####"
        Me.nm_Rok_Ctvrtleti.Location = New System.Drawing.Point(90, 8)
        Me.nm_Rok_Ctvrtleti.MaskInput = "nnnn"
        Me.nm_Rok_Ctvrtleti.MaxValue = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nm_Rok_Ctvrtleti.MinValue = New Decimal(New Integer() {1995, 0, 0, 0})
        Me.nm_Rok_Ctvrtleti.Name = "nm_Rok_Ctvrtleti"
        Me.nm_Rok_Ctvrtleti.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_Ctvrtleti.Size = New System.Drawing.Size(58, 19)
        Me.nm_Rok_Ctvrtleti.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Rok_Ctvrtleti.TabIndex = 55
        Me.nm_Rok_Ctvrtleti.Value = New Decimal(New Integer() {1995, 0, 0, 0})
        '
        'Label6
        '
        Appearance33.TextHAlignAsString = "Right"
        Appearance33.TextVAlignAsString = "Middle"
        Me.Label6.Appearance = Appearance33
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(40, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(48, 20)
        Me.Label6.TabIndex = 58
        Me.Label6.Tag = "<LS:628#>"
        Me.Label6.Text = "Rok :"
        '
        'CboCtvrtleti
        '
        Me.CboCtvrtleti.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboCtvrtleti.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboCtvrtleti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboCtvrtleti.Location = New System.Drawing.Point(209, 8)
        Me.CboCtvrtleti.Name = "CboCtvrtleti"
        Me.CboCtvrtleti.Size = New System.Drawing.Size(125, 19)
        Me.CboCtvrtleti.TabIndex = 56
        '
        'Label7
        '
        Appearance38.TextHAlignAsString = "Right"
        Appearance38.TextVAlignAsString = "Middle"
        Me.Label7.Appearance = Appearance38
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(144, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(67, 20)
        Me.Label7.TabIndex = 57
        Me.Label7.Tag = "<LS:629#>"
        Me.Label7.Text = "Čtvrtletí :"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Label8)
        Me.UltraTabPageControl4.Controls.Add(Me.nm_Rok_Rok)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(338, 102)
        '
        'Label8
        '
        Appearance42.TextHAlignAsString = "Right"
        Appearance42.TextVAlignAsString = "Middle"
        Me.Label8.Appearance = Appearance42
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(40, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.TabIndex = 60
        Me.Label8.Tag = "<LS:630#>"
        Me.Label8.Text = "Rok :"
        '
        'nm_Rok_Rok
        '
        Me.nm_Rok_Rok.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Rok_Rok.FormatString = "####"
        Me.nm_Rok_Rok.Location = New System.Drawing.Point(90, 8)
        Me.nm_Rok_Rok.MaskInput = "nnnn"
        Me.nm_Rok_Rok.MaxValue = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.nm_Rok_Rok.MinValue = New Decimal(New Integer() {1995, 0, 0, 0})
        Me.nm_Rok_Rok.Name = "nm_Rok_Rok"
        Me.nm_Rok_Rok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rok_Rok.Size = New System.Drawing.Size(58, 19)
        Me.nm_Rok_Rok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Rok_Rok.TabIndex = 59
        Me.nm_Rok_Rok.Value = New Decimal(New Integer() {1995, 0, 0, 0})
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.nm_Tyden_Tyden)
        Me.UltraTabPageControl5.Controls.Add(Me.nm_Tyden_Rok)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl5.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(338, 102)
        '
        'nm_Tyden_Tyden
        '
        Me.nm_Tyden_Tyden.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Tyden_Tyden.FormatString = "####"
        Me.nm_Tyden_Tyden.Location = New System.Drawing.Point(206, 8)
        Me.nm_Tyden_Tyden.MaskInput = "nn"
        Me.nm_Tyden_Tyden.Name = "nm_Tyden_Tyden"
        Me.nm_Tyden_Tyden.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Tyden_Tyden.Size = New System.Drawing.Size(58, 19)
        Me.nm_Tyden_Tyden.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Tyden_Tyden.TabIndex = 345
        Me.nm_Tyden_Tyden.Value = New Decimal(New Integer() {1995, 0, 0, 0})
        '
        'nm_Tyden_Rok
        '
        Me.nm_Tyden_Rok.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Tyden_Rok.FormatString = "####"
        Me.nm_Tyden_Rok.Location = New System.Drawing.Point(90, 8)
        Me.nm_Tyden_Rok.MaskInput = "nnnn"
        Me.nm_Tyden_Rok.Name = "nm_Tyden_Rok"
        Me.nm_Tyden_Rok.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Tyden_Rok.Size = New System.Drawing.Size(58, 19)
        Me.nm_Tyden_Rok.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Tyden_Rok.TabIndex = 341
        Me.nm_Tyden_Rok.Value = New Decimal(New Integer() {1995, 0, 0, 0})
        '
        'UltraLabel1
        '
        Appearance43.TextHAlignAsString = "Right"
        Appearance43.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance43
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(40, 8)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(48, 20)
        Me.UltraLabel1.TabIndex = 344
        Me.UltraLabel1.Tag = "<LS:628#>"
        Me.UltraLabel1.Text = "Rok :"
        '
        'UltraLabel2
        '
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance44
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(144, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(59, 20)
        Me.UltraLabel2.TabIndex = 343
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Týden:"
        '
        'nm_Kurz_Obchodni
        '
        Me.nm_Kurz_Obchodni.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Kurz_Obchodni.FormatString = "##0.000000"
        Me.nm_Kurz_Obchodni.Location = New System.Drawing.Point(90, 75)
        Me.nm_Kurz_Obchodni.MaskInput = "nnnn.nnnnnn"
        Me.nm_Kurz_Obchodni.Name = "nm_Kurz_Obchodni"
        Me.nm_Kurz_Obchodni.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Kurz_Obchodni.Size = New System.Drawing.Size(79, 19)
        Me.nm_Kurz_Obchodni.TabIndex = 339
        '
        'Label9
        '
        Appearance35.TextHAlignAsString = "Right"
        Appearance35.TextVAlignAsString = "Middle"
        Me.Label9.Appearance = Appearance35
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(86, 20)
        Me.Label9.TabIndex = 340
        Me.Label9.Tag = "<LS:623#>"
        Me.Label9.Text = "Kurz obchodní :"
        '
        'nm_Mnozstvi
        '
        Me.nm_Mnozstvi.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Mnozstvi.FormatString = "##0"
        Me.nm_Mnozstvi.Location = New System.Drawing.Point(272, 52)
        Me.nm_Mnozstvi.MaskInput = "nnnn"
        Me.nm_Mnozstvi.Name = "nm_Mnozstvi"
        Me.nm_Mnozstvi.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Mnozstvi.Size = New System.Drawing.Size(62, 19)
        Me.nm_Mnozstvi.TabIndex = 334
        '
        'Label3
        '
        Appearance39.TextHAlignAsString = "Right"
        Appearance39.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance39
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(196, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(74, 18)
        Me.Label3.TabIndex = 335
        Me.Label3.Tag = "<LS:622#>"
        Me.Label3.Text = "Množství :"
        '
        'nm_Kurz_CNB
        '
        Me.nm_Kurz_CNB.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Kurz_CNB.FormatString = "##0.000000"
        Me.nm_Kurz_CNB.Location = New System.Drawing.Point(90, 52)
        Me.nm_Kurz_CNB.MaskInput = "nnnn.nnnnnn"
        Me.nm_Kurz_CNB.Name = "nm_Kurz_CNB"
        Me.nm_Kurz_CNB.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Kurz_CNB.Size = New System.Drawing.Size(79, 19)
        Me.nm_Kurz_CNB.TabIndex = 328
        '
        'Label2
        '
        Appearance47.TextHAlignAsString = "Right"
        Appearance47.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance47
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 329
        Me.Label2.Tag = ""
        Me.Label2.Text = "Kurz :"
        '
        'CboMena
        '
        Me.CboMena.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboMena.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboMena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboMena.Location = New System.Drawing.Point(90, 30)
        Me.CboMena.Name = "CboMena"
        Me.CboMena.Size = New System.Drawing.Size(244, 19)
        Me.CboMena.TabIndex = 324
        '
        'Label1
        '
        Appearance36.TextHAlignAsString = "Right"
        Appearance36.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance36
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 327
        Me.Label1.Tag = "<LS:620#>"
        Me.Label1.Text = "Měna :"
        '
        'LblTyp
        '
        Appearance45.TextHAlignAsString = "Left"
        Me.LblTyp.Appearance = Appearance45
        Me.LblTyp.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTyp.Location = New System.Drawing.Point(103, 12)
        Me.LblTyp.Name = "LblTyp"
        Me.LblTyp.Size = New System.Drawing.Size(320, 18)
        Me.LblTyp.TabIndex = 306
        '
        'Label10
        '
        Appearance46.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance46
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(35, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 18)
        Me.Label10.TabIndex = 294
        Me.Label10.Tag = "<LS:618#>"
        Me.Label10.Text = "Typ období :"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Location = New System.Drawing.Point(10, 30)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.nm_Kurz_Obchodni, Me.Label9, Me.nm_Mnozstvi, Me.Label3, Me.nm_Kurz_CNB, Me.Label2, Me.CboMena, Me.Label1})
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(338, 102)
        Me.UltraTabControl1.Style = CType(8, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl1.TabIndex = 337
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "tab2"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "tab3"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "tab4"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "tab5"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.UltraTabControl1.UseAppStyling = False
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.nm_Kurz_Obchodni)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.Label9)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.nm_Mnozstvi)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.Label3)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.nm_Kurz_CNB)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.Label2)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.CboMena)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.Label1)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(338, 102)
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(293, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 323
        Me.BtnStorno.Tag = "<LS:625#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.Save1
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance8
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(216, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 322
        Me.BtnOK.Tag = "<LS:624#>"
        Me.BtnOK.Text = "Uložit"
        '
        'OptDenni
        '
        Me.OptDenni.Location = New System.Drawing.Point(12, 325)
        Me.OptDenni.Name = "OptDenni"
        Me.OptDenni.Size = New System.Drawing.Size(282, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptDenni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptDenni.TabIndex = 337
        Me.OptDenni.Text = "Denní kurz"
        Me.OptDenni.Visible = False
        '
        'OptMesicni
        '
        Me.OptMesicni.Location = New System.Drawing.Point(12, 349)
        Me.OptMesicni.Name = "OptMesicni"
        Me.OptMesicni.Size = New System.Drawing.Size(282, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptMesicni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptMesicni.TabIndex = 338
        Me.OptMesicni.Text = "Měsíční kurz"
        Me.OptMesicni.Visible = False
        '
        'OptCtvrtletni
        '
        Me.OptCtvrtletni.Location = New System.Drawing.Point(12, 373)
        Me.OptCtvrtletni.Name = "OptCtvrtletni"
        Me.OptCtvrtletni.Size = New System.Drawing.Size(282, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptCtvrtletni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptCtvrtletni.TabIndex = 339
        Me.OptCtvrtletni.Text = "Čtvrtletní kurz"
        Me.OptCtvrtletni.Visible = False
        '
        'OptRocni
        '
        Me.OptRocni.Location = New System.Drawing.Point(12, 397)
        Me.OptRocni.Name = "OptRocni"
        Me.OptRocni.Size = New System.Drawing.Size(282, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptRocni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptRocni.TabIndex = 340
        Me.OptRocni.Text = "Roční kurz"
        Me.OptRocni.Visible = False
        '
        'Add_KurzPlatny_Fill_Panel
        '
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.optTydenni)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.Panel6)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.LblTyp)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.Label10)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.OptRocni)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.OptCtvrtletni)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.OptMesicni)
        Me.Add_KurzPlatny_Fill_Panel.Controls.Add(Me.OptDenni)
        Me.Add_KurzPlatny_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_KurzPlatny_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_KurzPlatny_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_KurzPlatny_Fill_Panel.Name = "Add_KurzPlatny_Fill_Panel"
        Me.Add_KurzPlatny_Fill_Panel.Size = New System.Drawing.Size(375, 186)
        Me.InboxControlStyler1.SetStyleSettings(Me.Add_KurzPlatny_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Add_KurzPlatny_Fill_Panel.TabIndex = 0
        '
        'optTydenni
        '
        Me.optTydenni.Location = New System.Drawing.Point(13, 425)
        Me.optTydenni.Name = "optTydenni"
        Me.optTydenni.Size = New System.Drawing.Size(282, 22)
        Me.InboxControlStyler1.SetStyleSettings(Me.optTydenni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optTydenni.TabIndex = 433
        Me.optTydenni.Text = "Týdenní kurz"
        Me.optTydenni.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 142)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(375, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel6, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel6.TabIndex = 432
        '
        'UltraLabel7
        '
        Appearance40.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance40.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance40.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance40
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(375, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_KurzPlatny
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(375, 186)
        Me.Controls.Add(Me.Add_KurzPlatny_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_KurzPlatny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Kurz"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.Cbo_Mesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Rok_Mesic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.nm_Rok_Ctvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboCtvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.nm_Rok_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.nm_Tyden_Tyden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Tyden_Rok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kurz_Obchodni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Mnozstvi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kurz_CNB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.PerformLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_KurzPlatny_Fill_Panel.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
