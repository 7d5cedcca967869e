Partial Class AXFindBar
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Tools")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DTType")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDatum")
        Dim ControlContainerTool1 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboDatum")
        Dim LabelTool1 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("UCTRok")
        Dim ControlContainerTool8 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkUCTRok")
        Dim ControlContainerTool15 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboUCTRok")
        Dim LabelTool2 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("UCTMesic")
        Dim ControlContainerTool16 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkUCTMesic")
        Dim ControlContainerTool17 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboUCTMesic")
        Dim LabelTool3 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Ctvrtleti")
        Dim ControlContainerTool18 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkCtvrtleti")
        Dim ControlContainerTool19 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboCtvrtleti")
        Dim PopupControlContainerTool1 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("LblDatum")
        Dim ControlContainerTool20 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkDate")
        Dim ControlContainerTool21 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("DT_Od")
        Dim ControlContainerTool22 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("DT_Do")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDateSelect")
        Dim PopupControlContainerTool2 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("MnHledat")
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("TxtFind")
        Dim LabelTool4 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LblCastka")
        Dim ControlContainerTool12 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkValue")
        Dim ControlContainerTool13 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("VAL_Od")
        Dim ControlContainerTool14 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("VAL_Do")
        Dim ControlContainerTool26 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboTop")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Find")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ControlContainerTool4 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("DT_Od")
        Dim ControlContainerTool5 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("DT_Do")
        Dim ControlContainerTool6 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("VAL_Od")
        Dim ControlContainerTool7 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("VAL_Do")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Find")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ControlContainerTool9 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkDate")
        Dim ControlContainerTool10 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("Hledani")
        Dim ControlContainerTool11 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkValue")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Vzhled")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim PopupControlContainerTool3 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Setted")
        Dim PopupControlContainerTool4 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim PopupControlContainerTool5 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim PopupControlContainerTool6 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Docking")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim PopupControlContainerTool7 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Columns")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_SaveDesign")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnSaveDesignAs")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupControlContainerTool8 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Setted")
        Dim PopupControlContainerTool9 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_Options")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim LabelTool5 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("LblCastka")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnItemSeting")
        Dim PopupControlContainerTool10 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim PopupControlContainerTool11 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim PopupControlContainerTool12 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_BackColor")
        Dim PopupControlContainerTool13 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("mn_ForeColor")
        Dim PopupControlContainerTool14 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("MnHledat")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Dnes")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MN_DT_Tyden")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Mesic")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Rok")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Rok_plus")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Mesic_Plus")
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("CboList")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("TxtFind")
        Dim ControlContainerTool23 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkUCTRok")
        Dim ControlContainerTool24 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboUCTRok")
        Dim ControlContainerTool25 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkUCTMesic")
        Dim ControlContainerTool27 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboUCTMesic")
        Dim ControlContainerTool28 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboCtvrtleti")
        Dim ControlContainerTool29 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("ChkCtvrtleti")
        Dim LabelTool6 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("Ctvrtleti")
        Dim LabelTool7 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("UCTMesic")
        Dim LabelTool8 As Infragistics.Win.UltraWinToolbars.LabelTool = New Infragistics.Win.UltraWinToolbars.LabelTool("UCTRok")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDatum")
        Dim ControlContainerTool30 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboDatum")
        Dim PopupControlContainerTool15 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("Docking")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnDateSelect")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Dnes")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MN_DT_Tyden")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Mesic")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_3Mesice")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Rok")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Rok_plus")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_Mesic_Plus")
        Dim PopupControlContainerTool16 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("e255a60f-a203-41c9-b908-6e3780363615")
        Dim PopupControlContainerTool17 As Infragistics.Win.UltraWinToolbars.PopupControlContainerTool = New Infragistics.Win.UltraWinToolbars.PopupControlContainerTool("LblDatum")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClearFilters")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mn_DT_3Mesice")
        Dim ControlContainerTool31 As Infragistics.Win.UltraWinToolbars.ControlContainerTool = New Infragistics.Win.UltraWinToolbars.ControlContainerTool("CboTop")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("DTType")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.DtUcetni = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.ChkUCTRok = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboUCTRok = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkUCTMesic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboUCTMesic = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkCtvrtleti = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Cbo_Ctvrtleti = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkDatum = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dt_FromDokl = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dt_ToDokl = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.ChkCastka = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nm_CastkaOd = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.nm_CastkaDo = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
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
        Me.CboVzhled = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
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
        Me.OptText = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.PnlWindows = New System.Windows.Forms.Panel()
        Me.LstKontextWins = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OptDatum = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.TxtFind_t = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me._AXFindBar_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._AXFindBar_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AXFindBar_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._AXFindBar_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolbarsDockArea3 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea4 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.pn_Find_Date = New System.Windows.Forms.Panel()
        Me.pn_Find_Text = New System.Windows.Forms.Panel()
        Me.pn_FindValue = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraCurrencyEditor1 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.UltraCurrencyEditor2 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraCurrencyEditor3 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.UltraCurrencyEditor4 = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.pn_Vzhled = New System.Windows.Forms.Panel()
        Me.lblNazevVzhledu = New Infragistics.Win.Misc.UltraLabel()
        Me.CboTopSelect = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        CType(Me.DtUcetni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkUCTMesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboUCTMesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cbo_Ctvrtleti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_FromDokl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_ToDokl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkCastka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_CastkaDo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Columns.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboVzhled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_GridOptions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nmFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPosun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkLocking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkAutoFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFilteringRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkFiltering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlWindows.SuspendLayout()
        CType(Me.OptDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFind_t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.pn_Find_Date.SuspendLayout()
        Me.pn_Find_Text.SuspendLayout()
        Me.pn_FindValue.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraCurrencyEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCurrencyEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.UltraCurrencyEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCurrencyEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn_Vzhled.SuspendLayout()
        CType(Me.CboTopSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtUcetni
        '
        Me.DtUcetni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DtUcetni.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.DtUcetni.DateButtons.Add(DateButton1)
        Me.DtUcetni.Location = New System.Drawing.Point(418, 178)
        Me.DtUcetni.Name = "DtUcetni"
        Me.DtUcetni.NonAutoSizeHeight = 23
        Me.DtUcetni.Size = New System.Drawing.Size(82, 21)
        Me.DtUcetni.TabIndex = 310
        Me.DtUcetni.Value = New Date(2003, 10, 11, 0, 0, 0, 0)
        '
        'ChkUCTRok
        '
        Me.ChkUCTRok.BackColor = System.Drawing.Color.Transparent
        Me.ChkUCTRok.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkUCTRok.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkUCTRok.Location = New System.Drawing.Point(54, 8)
        Me.ChkUCTRok.Name = "ChkUCTRok"
        Me.ChkUCTRok.Size = New System.Drawing.Size(14, 14)
        Me.ChkUCTRok.TabIndex = 261
        '
        'CboUCTRok
        '
        Me.CboUCTRok.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboUCTRok.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboUCTRok.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboUCTRok.Location = New System.Drawing.Point(160, 8)
        Me.CboUCTRok.Name = "CboUCTRok"
        Me.CboUCTRok.Size = New System.Drawing.Size(56, 19)
        Me.CboUCTRok.TabIndex = 262
        '
        'ChkUCTMesic
        '
        Me.ChkUCTMesic.BackColor = System.Drawing.Color.Transparent
        Me.ChkUCTMesic.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkUCTMesic.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkUCTMesic.Location = New System.Drawing.Point(0, 0)
        Me.ChkUCTMesic.Name = "ChkUCTMesic"
        Me.ChkUCTMesic.Size = New System.Drawing.Size(10, 14)
        Me.ChkUCTMesic.TabIndex = 261
        '
        'CboUCTMesic
        '
        Me.CboUCTMesic.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboUCTMesic.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboUCTMesic.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboUCTMesic.Location = New System.Drawing.Point(80, 8)
        Me.CboUCTMesic.Name = "CboUCTMesic"
        Me.CboUCTMesic.Size = New System.Drawing.Size(128, 19)
        Me.CboUCTMesic.TabIndex = 262
        '
        'ChkCtvrtleti
        '
        Me.ChkCtvrtleti.BackColor = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkCtvrtleti.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCtvrtleti.Location = New System.Drawing.Point(72, 8)
        Me.ChkCtvrtleti.Name = "ChkCtvrtleti"
        Me.ChkCtvrtleti.Size = New System.Drawing.Size(14, 14)
        Me.ChkCtvrtleti.TabIndex = 304
        '
        'Cbo_Ctvrtleti
        '
        Me.Cbo_Ctvrtleti.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Cbo_Ctvrtleti.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.Cbo_Ctvrtleti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.Cbo_Ctvrtleti.Location = New System.Drawing.Point(96, 8)
        Me.Cbo_Ctvrtleti.Name = "Cbo_Ctvrtleti"
        Me.Cbo_Ctvrtleti.Size = New System.Drawing.Size(72, 19)
        Me.Cbo_Ctvrtleti.TabIndex = 263
        '
        'ChkDatum
        '
        Me.ChkDatum.BackColor = System.Drawing.Color.Transparent
        Me.ChkDatum.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkDatum.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.ChkDatum.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkDatum.Location = New System.Drawing.Point(46, 14)
        Me.ChkDatum.Name = "ChkDatum"
        Me.ChkDatum.Size = New System.Drawing.Size(13, 14)
        Me.ChkDatum.TabIndex = 241
        '
        'dt_FromDokl
        '
        Me.dt_FromDokl.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dt_FromDokl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.dt_FromDokl.DateButtons.Add(DateButton2)
        Me.dt_FromDokl.Location = New System.Drawing.Point(82, 6)
        Me.dt_FromDokl.Name = "dt_FromDokl"
        Me.dt_FromDokl.NonAutoSizeHeight = 23
        Me.dt_FromDokl.Size = New System.Drawing.Size(85, 21)
        Me.dt_FromDokl.TabIndex = 235
        Me.dt_FromDokl.Value = New Date(2003, 10, 11, 0, 0, 0, 0)
        '
        'dt_ToDokl
        '
        Me.dt_ToDokl.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dt_ToDokl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.dt_ToDokl.DateButtons.Add(DateButton3)
        Me.dt_ToDokl.Location = New System.Drawing.Point(166, 6)
        Me.dt_ToDokl.Name = "dt_ToDokl"
        Me.dt_ToDokl.NonAutoSizeHeight = 23
        Me.dt_ToDokl.Size = New System.Drawing.Size(84, 21)
        Me.dt_ToDokl.TabIndex = 237
        Me.dt_ToDokl.Value = New Date(2003, 10, 11, 0, 0, 0, 0)
        '
        'ChkCastka
        '
        Me.ChkCastka.BackColor = System.Drawing.Color.Transparent
        Me.ChkCastka.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkCastka.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkCastka.Location = New System.Drawing.Point(-10000, -10000)
        Me.ChkCastka.Name = "ChkCastka"
        Me.ChkCastka.Size = New System.Drawing.Size(14, 14)
        Me.ChkCastka.TabIndex = 261
        '
        'nm_CastkaOd
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.nm_CastkaOd.Appearance = Appearance3
        Me.nm_CastkaOd.BackColor = System.Drawing.Color.White
        Me.nm_CastkaOd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_CastkaOd.FormatString = "## ### ##0.00"
        Me.nm_CastkaOd.Location = New System.Drawing.Point(-10000, -10000)
        Me.nm_CastkaOd.MaskInput = "nnnnnnnn.nn"
        Me.nm_CastkaOd.Name = "nm_CastkaOd"
        Me.nm_CastkaOd.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_CastkaOd.Size = New System.Drawing.Size(68, 19)
        Me.nm_CastkaOd.TabIndex = 255
        '
        'nm_CastkaDo
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Me.nm_CastkaDo.Appearance = Appearance15
        Me.nm_CastkaDo.BackColor = System.Drawing.Color.White
        Me.nm_CastkaDo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_CastkaDo.FormatString = "## ### ##0.00"
        Me.nm_CastkaDo.Location = New System.Drawing.Point(0, 0)
        Me.nm_CastkaDo.MaskInput = "nnnnnnnn.nn"
        Me.nm_CastkaDo.Name = "nm_CastkaDo"
        Me.nm_CastkaDo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_CastkaDo.Size = New System.Drawing.Size(65, 19)
        Me.nm_CastkaDo.TabIndex = 256
        '
        'pn_Columns
        '
        Me.pn_Columns.Controls.Add(Me.LstSloupce)
        Me.pn_Columns.Controls.Add(Me.UltraLabel2)
        Me.pn_Columns.Controls.Add(Me.LblSelectedCol)
        Me.pn_Columns.Controls.Add(Me.Panel5)
        Me.pn_Columns.Controls.Add(Me.Panel4)
        Me.pn_Columns.Location = New System.Drawing.Point(15, 12)
        Me.pn_Columns.Name = "pn_Columns"
        Me.pn_Columns.Size = New System.Drawing.Size(188, 264)
        Me.pn_Columns.TabIndex = 287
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
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance16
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
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblSelectedCol.Appearance = Appearance17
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
        Appearance2.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance2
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
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.cp_ForeColor.Appearance = Appearance4
        Me.cp_ForeColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cp_ForeColor.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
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
        Appearance14.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance14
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
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.cp_BackColor.Appearance = Appearance13
        Me.cp_BackColor.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cp_BackColor.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.cp_BackColor.Dock = System.Windows.Forms.DockStyle.Right
        Me.cp_BackColor.Location = New System.Drawing.Point(58, 0)
        Me.cp_BackColor.Name = "cp_BackColor"
        Me.cp_BackColor.Size = New System.Drawing.Size(130, 19)
        Me.cp_BackColor.TabIndex = 292
        Me.cp_BackColor.Text = "Control"
        '
        'CboVzhled
        '
        Me.CboVzhled.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.CboVzhled.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.CboVzhled.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboVzhled.Location = New System.Drawing.Point(265, 60)
        Me.CboVzhled.Name = "CboVzhled"
        Me.CboVzhled.Size = New System.Drawing.Size(178, 17)
        Me.CboVzhled.TabIndex = 258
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
        Me.pn_GridOptions.Location = New System.Drawing.Point(267, 84)
        Me.pn_GridOptions.Name = "pn_GridOptions"
        Me.pn_GridOptions.Size = New System.Drawing.Size(192, 141)
        Me.pn_GridOptions.TabIndex = 259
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
        Appearance18.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance18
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
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.nmFontSize.Appearance = Appearance21
        Me.nmFontSize.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nmFontSize.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.nmFontSize.Dock = System.Windows.Forms.DockStyle.Right
        Me.nmFontSize.FormatString = "#0"
        Me.nmFontSize.Location = New System.Drawing.Point(120, 0)
        Me.nmFontSize.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmFontSize.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmFontSize.MaskInput = "nn"
        Me.nmFontSize.MaxValue = 26
        Me.nmFontSize.MinValue = 1
        Me.nmFontSize.Name = "nmFontSize"
        Me.nmFontSize.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmFontSize.Size = New System.Drawing.Size(72, 19)
        Me.nmFontSize.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nmFontSize.TabIndex = 346
        '
        'CboPosun
        '
        Me.CboPosun.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.CboPosun.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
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
        'OptText
        '
        Me.OptText.BackColor = System.Drawing.Color.White
        Me.OptText.BackColorInternal = System.Drawing.Color.White
        Me.OptText.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.OptText.ItemOrigin = New System.Drawing.Point(5, 5)
        Me.OptText.Location = New System.Drawing.Point(748, 304)
        Me.OptText.Name = "OptText"
        Me.OptText.Size = New System.Drawing.Size(172, 100)
        Me.OptText.TabIndex = 325
        Me.OptText.TabStop = False
        '
        'PnlWindows
        '
        Me.PnlWindows.Controls.Add(Me.LstKontextWins)
        Me.PnlWindows.Location = New System.Drawing.Point(538, 208)
        Me.PnlWindows.Name = "PnlWindows"
        Me.PnlWindows.Size = New System.Drawing.Size(204, 196)
        Me.PnlWindows.TabIndex = 317
        '
        'LstKontextWins
        '
        Me.LstKontextWins.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstKontextWins.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.LstKontextWins, "mnItemSeting")
        Me.LstKontextWins.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstKontextWins.FullRowSelect = True
        Me.LstKontextWins.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LstKontextWins.HideSelection = False
        Me.LstKontextWins.Location = New System.Drawing.Point(0, 0)
        Me.LstKontextWins.Name = "LstKontextWins"
        Me.LstKontextWins.Size = New System.Drawing.Size(204, 196)
        Me.LstKontextWins.TabIndex = 290
        Me.LstKontextWins.UseCompatibleStateImageBehavior = False
        Me.LstKontextWins.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 157
        '
        'OptDatum
        '
        Me.OptDatum.BackColor = System.Drawing.Color.White
        Me.OptDatum.BackColorInternal = System.Drawing.Color.White
        Me.OptDatum.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.OptDatum.ItemOrigin = New System.Drawing.Point(5, 5)
        Me.OptDatum.Location = New System.Drawing.Point(748, 208)
        Me.OptDatum.Name = "OptDatum"
        Me.OptDatum.Size = New System.Drawing.Size(172, 90)
        Me.OptDatum.TabIndex = 324
        Me.OptDatum.TabStop = False
        '
        'TxtFind_t
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Me.TxtFind_t.Appearance = Appearance9
        Me.TxtFind_t.BackColor = System.Drawing.Color.White
        Me.TxtFind_t.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.TxtFind_t.Location = New System.Drawing.Point(92, 3)
        Me.TxtFind_t.Name = "TxtFind_t"
        Me.TxtFind_t.Size = New System.Drawing.Size(158, 19)
        Me.TxtFind_t.TabIndex = 252
        '
        '_AXFindBar_Toolbars_Dock_Area_Left
        '
        Me._AXFindBar_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._AXFindBar_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._AXFindBar_Toolbars_Dock_Area_Left.Name = "_AXFindBar_Toolbars_Dock_Area_Left"
        Me._AXFindBar_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 509)
        Me._AXFindBar_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.True
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraToolbarsManager1.Appearance = Appearance7
        Me.UltraToolbarsManager1.AutoGenerateKeyTips = False
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraToolbarsManager1.DockAreaAppearance = Appearance27
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.MdiMergeable = False
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance30.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.MenuSettings.Appearance = Appearance30
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 0
        Me.UltraToolbarsManager1.ShowMenuShadows = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ShowQuickCustomizeButton = False
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        Me.UltraToolbarsManager1.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(250, 294)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(540, 46)
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.InstanceProps.IsFirstInGroup = True
        ControlContainerTool1.ControlName = "DtUcetni"
        LabelTool1.InstanceProps.IsFirstInGroup = True
        ControlContainerTool8.ControlName = "ChkUCTRok"
        ControlContainerTool15.ControlName = "CboUCTRok"
        LabelTool2.InstanceProps.IsFirstInGroup = True
        ControlContainerTool16.ControlName = "ChkUCTMesic"
        ControlContainerTool16.InstanceProps.Width = 12
        ControlContainerTool17.ControlName = "CboUCTMesic"
        LabelTool3.InstanceProps.IsFirstInGroup = True
        ControlContainerTool18.ControlName = "ChkCtvrtleti"
        ControlContainerTool19.ControlName = "Cbo_Ctvrtleti"
        PopupControlContainerTool1.InstanceProps.IsFirstInGroup = True
        ControlContainerTool20.ControlName = "ChkDatum"
        ControlContainerTool20.InstanceProps.Width = 13
        ControlContainerTool21.ControlName = "dt_FromDokl"
        ControlContainerTool21.InstanceProps.Width = 85
        ControlContainerTool22.ControlName = "dt_ToDokl"
        ControlContainerTool22.InstanceProps.Width = 84
        PopupControlContainerTool2.InstanceProps.IsFirstInGroup = True
        TextBoxTool1.InstanceProps.Width = 160
        LabelTool4.InstanceProps.IsFirstInGroup = True
        ControlContainerTool12.ControlName = "ChkCastka"
        ControlContainerTool13.ControlName = "nm_CastkaOd"
        ControlContainerTool13.InstanceProps.Width = 68
        ControlContainerTool14.ControlName = "nm_CastkaDo"
        ControlContainerTool14.InstanceProps.Width = 65
        ControlContainerTool26.ControlName = "CboTopSelect"
        ControlContainerTool26.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, ButtonTool6, PopupMenuTool2, ControlContainerTool1, LabelTool1, ControlContainerTool8, ControlContainerTool15, LabelTool2, ControlContainerTool16, ControlContainerTool17, LabelTool3, ControlContainerTool18, ControlContainerTool19, PopupControlContainerTool1, ControlContainerTool20, ControlContainerTool21, ControlContainerTool22, PopupMenuTool3, PopupControlContainerTool2, TextBoxTool1, LabelTool4, ControlContainerTool12, ControlContainerTool13, ControlContainerTool14, ControlContainerTool26, ButtonTool1})
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        UltraToolbar1.Text = "Tools"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.GrabHandleStyle = Infragistics.Win.UltraWinToolbars.GrabHandleStyle.Hidden
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.ToolbarSettings.ToolAppearance = Appearance1
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ControlContainerTool4.ControlName = "dt_FromDokl"
        ControlContainerTool4.SharedProps.Category = "Find_Datum"
        ControlContainerTool4.SharedProps.Width = 85
        ControlContainerTool5.ControlName = "dt_ToDokl"
        ControlContainerTool5.SharedProps.Category = "Find_Datum"
        ControlContainerTool5.SharedProps.Width = 84
        ControlContainerTool6.ControlName = "nm_CastkaOd"
        ControlContainerTool6.SharedProps.Category = "Find_Value"
        ControlContainerTool6.SharedProps.Width = 68
        ControlContainerTool7.ControlName = "nm_CastkaDo"
        ControlContainerTool7.SharedProps.Category = "Find_Value"
        ControlContainerTool7.SharedProps.Width = 65
        Appearance6.Image = Global.Core.My.Resources.Resources.Find_16
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool2.SharedProps.Caption = "Hledat"
        ButtonTool2.SharedProps.Tag = "<LS:1343#>"
        ControlContainerTool9.ControlName = "ChkDatum"
        ControlContainerTool9.SharedProps.Category = "Find_Datum"
        ControlContainerTool9.SharedProps.Width = 13
        ControlContainerTool10.SharedProps.Caption = "Hledání"
        ControlContainerTool10.SharedProps.Category = "Find_Text"
        ControlContainerTool10.SharedProps.Tag = "<LS:1344#>"
        ControlContainerTool11.ControlName = "ChkCastka"
        ControlContainerTool11.SharedProps.Category = "Find_Value"
        PopupMenuTool4.AllowTearaway = True
        PopupMenuTool4.Settings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.[False]
        PopupMenuTool4.Settings.PopupStyle = Infragistics.Win.UltraWinToolbars.PopupStyle.Office2003
        PopupMenuTool4.Settings.SideStripImagePadding = 0
        PopupMenuTool4.Settings.SideStripText = "Nastavení vzhledu"
        PopupMenuTool4.Settings.SideStripWidth = 15
        Appearance8.Image = Global.Core.My.Resources.Resources.Import_16
        PopupMenuTool4.SharedProps.AppearancesSmall.Appearance = Appearance8
        PopupMenuTool4.SharedProps.Caption = "Vzhled"
        PopupMenuTool4.SharedProps.Category = "Nastavení gridu"
        PopupMenuTool4.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        PopupMenuTool4.SharedProps.Enabled = False
        PopupMenuTool4.SharedProps.Spring = True
        PopupMenuTool4.SharedProps.Tag = "<LS:1345#>"
        PopupControlContainerTool4.InstanceProps.IsFirstInGroup = True
        PopupControlContainerTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ComboBoxTool1, PopupControlContainerTool3, PopupControlContainerTool4, PopupControlContainerTool5, ButtonTool3, PopupControlContainerTool6, ButtonTool4, ButtonTool5, ButtonTool7})
        PopupControlContainerTool7.ControlName = "pn_Columns"
        PopupControlContainerTool7.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.DropDown
        PopupControlContainerTool7.SharedProps.Caption = "Výběr sloupců seznamu"
        PopupControlContainerTool7.SharedProps.Category = "Nastavení gridu"
        PopupControlContainerTool7.SharedProps.Tag = "<LS:1346#>"
        Appearance23.Image = Global.Core.My.Resources.Resources.Save
        ButtonTool17.SharedProps.AppearancesSmall.Appearance = Appearance23
        ButtonTool17.SharedProps.Caption = "Uložit vzhled"
        ButtonTool17.SharedProps.Category = "Nastavení gridu"
        ButtonTool17.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF5
        ButtonTool17.SharedProps.Tag = "<LS:1347#>"
        Appearance24.Image = Global.Core.My.Resources.Resources.Save
        ButtonTool18.SharedProps.AppearancesSmall.Appearance = Appearance24
        ButtonTool18.SharedProps.Caption = "Uložit vzhled jako"
        ButtonTool18.SharedProps.Category = "Nastavení gridu"
        ButtonTool18.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF6
        ButtonTool18.SharedProps.Tag = "<LS:1348#>"
        PopupControlContainerTool8.ControlName = "CboVzhled"
        PopupControlContainerTool8.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.DropDown
        PopupControlContainerTool8.SharedProps.Caption = "Uložené vzhledy"
        PopupControlContainerTool8.SharedProps.Category = "Nastavení gridu"
        PopupControlContainerTool8.SharedProps.Tag = "<LS:1349#>"
        PopupControlContainerTool9.ControlName = "pn_GridOptions"
        PopupControlContainerTool9.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.DropDown
        PopupControlContainerTool9.SharedProps.Caption = "Možnosti seznamu"
        PopupControlContainerTool9.SharedProps.Category = "Nastavení gridu"
        PopupControlContainerTool9.SharedProps.Tag = "<LS:1350#>"
        Appearance25.Image = Global.Core.My.Resources.Resources.Delete
        ButtonTool19.SharedProps.AppearancesSmall.Appearance = Appearance25
        ButtonTool19.SharedProps.Caption = "Odstranit vzhled"
        ButtonTool19.SharedProps.Category = "Nastavení gridu"
        ButtonTool19.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF8
        ButtonTool19.SharedProps.Tag = "<LS:1351#>"
        LabelTool5.SharedProps.Caption = "Částka od :"
        LabelTool5.SharedProps.Category = "Find_Value"
        LabelTool5.SharedProps.Tag = "<LS:1352#>"
        PopupMenuTool7.SharedProps.Caption = "mnItemColor"
        PopupMenuTool7.SharedProps.Category = "Nastavení gridu"
        PopupMenuTool7.SharedProps.Visible = False
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupControlContainerTool10, PopupControlContainerTool11})
        PopupControlContainerTool12.SharedProps.Caption = "Barva pozadí"
        PopupControlContainerTool12.SharedProps.Category = "Nastavení gridu"
        PopupControlContainerTool12.SharedProps.MergeType = Infragistics.Win.UltraWinToolbars.MenuMergeType.Replace
        PopupControlContainerTool12.SharedProps.ShowInCustomizer = False
        PopupControlContainerTool12.SharedProps.Tag = "<LS:1353#>"
        PopupControlContainerTool13.SharedProps.Caption = "Barva textu"
        PopupControlContainerTool13.SharedProps.Category = "Nastavení gridu"
        PopupControlContainerTool13.SharedProps.Tag = "<LS:1354#>"
        PopupControlContainerTool14.AllowTearaway = True
        PopupControlContainerTool14.ControlName = "OptText"
        PopupControlContainerTool14.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.DropDown
        PopupControlContainerTool14.SharedProps.Caption = "Text :"
        PopupControlContainerTool14.SharedProps.Category = "Find_Text"
        PopupControlContainerTool14.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnMenus
        PopupControlContainerTool14.SharedProps.Tag = "<LS:1355#>"
        ButtonTool8.SharedProps.Caption = "Dnes"
        ButtonTool8.SharedProps.Category = "DatumSelect"
        ButtonTool8.SharedProps.Tag = "<LS:1356#>"
        ButtonTool9.SharedProps.Caption = "Poslední týden"
        ButtonTool9.SharedProps.Category = "DatumSelect"
        ButtonTool9.SharedProps.Tag = "<LS:1357#>"
        ButtonTool10.SharedProps.Caption = "Poslední měsíc"
        ButtonTool10.SharedProps.Category = "DatumSelect"
        ButtonTool10.SharedProps.Tag = "<LS:1358#>"
        ButtonTool11.SharedProps.Caption = "Poslední rok"
        ButtonTool11.SharedProps.Category = "DatumSelect"
        ButtonTool11.SharedProps.Tag = "<LS:1359#>"
        ButtonTool12.SharedProps.Caption = "Od začátku roku"
        ButtonTool12.SharedProps.Category = "DatumSelect"
        ButtonTool12.SharedProps.Tag = "<LS:1360#>"
        ButtonTool13.SharedProps.Caption = "Od začátku měsíce"
        ButtonTool13.SharedProps.Category = "DatumSelect"
        ButtonTool13.SharedProps.Tag = "<LS:1361#>"
        ComboBoxTool2.SharedProps.Caption = "Seznam :"
        ComboBoxTool2.SharedProps.Tag = "<LS:1362#>"
        ComboBoxTool2.SharedProps.Visible = False
        ComboBoxTool2.ValueList = ValueList1
        TextBoxTool2.SharedProps.AllowMultipleInstances = False
        TextBoxTool2.SharedProps.Category = "Find_Text"
        TextBoxTool2.SharedProps.Spring = True
        TextBoxTool2.SharedProps.Width = 160
        ControlContainerTool23.ControlName = "ChkUCTRok"
        ControlContainerTool23.SharedProps.Category = "DatumSelect"
        ControlContainerTool23.SharedProps.Visible = False
        ControlContainerTool24.ControlName = "CboUCTRok"
        ControlContainerTool24.SharedProps.Category = "DatumSelect"
        ControlContainerTool24.SharedProps.Visible = False
        ControlContainerTool25.ControlName = "ChkUCTMesic"
        ControlContainerTool25.SharedProps.Category = "DatumSelect"
        ControlContainerTool25.SharedProps.Visible = False
        ControlContainerTool25.SharedProps.Width = 12
        ControlContainerTool27.ControlName = "CboUCTMesic"
        ControlContainerTool27.SharedProps.Category = "DatumSelect"
        ControlContainerTool27.SharedProps.Visible = False
        ControlContainerTool28.ControlName = "Cbo_Ctvrtleti"
        ControlContainerTool28.SharedProps.Category = "DatumSelect"
        ControlContainerTool28.SharedProps.Visible = False
        ControlContainerTool29.ControlName = "ChkCtvrtleti"
        ControlContainerTool29.SharedProps.Category = "DatumSelect"
        ControlContainerTool29.SharedProps.Visible = False
        LabelTool6.SharedProps.Caption = "Čtvrtletí :"
        LabelTool6.SharedProps.Category = "DatumSelect"
        LabelTool6.SharedProps.Tag = "<LS:1363#>"
        LabelTool6.SharedProps.Visible = False
        LabelTool7.SharedProps.Caption = "Měsíc :"
        LabelTool7.SharedProps.Category = "DatumSelect"
        LabelTool7.SharedProps.Tag = "<LS:1364#>"
        LabelTool7.SharedProps.Visible = False
        LabelTool8.SharedProps.Caption = "Rok :"
        LabelTool8.SharedProps.Category = "DatumSelect"
        LabelTool8.SharedProps.Tag = "<LS:1365#>"
        LabelTool8.SharedProps.Visible = False
        PopupMenuTool8.SharedProps.Caption = "Datum :"
        PopupMenuTool8.SharedProps.Category = "DatumSelect"
        PopupMenuTool8.SharedProps.Tag = "<LS:1366#>"
        PopupMenuTool8.SharedProps.Visible = False
        ControlContainerTool30.ControlName = "DtUcetni"
        ControlContainerTool30.SharedProps.Category = "DatumSelect"
        ControlContainerTool30.SharedProps.Visible = False
        PopupControlContainerTool15.ControlName = "PnlWindows"
        PopupControlContainerTool15.SharedProps.Caption = "Kontextové panely"
        PopupControlContainerTool15.SharedProps.Category = "DockManager"
        PopupControlContainerTool15.SharedProps.Tag = "<LS:1367#>"
        Appearance29.Image = Global.Core.My.Resources.Resources.ChronoSync_16
        PopupMenuTool9.SharedProps.AppearancesSmall.Appearance = Appearance29
        PopupMenuTool9.SharedProps.Category = "DatumSelect"
        PopupMenuTool9.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndDefaultTextOnCustomize
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        ButtonTool25.InstanceProps.IsFirstInGroup = True
        PopupMenuTool9.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26})
        PopupControlContainerTool16.SharedProps.Caption = "Datum od :"
        PopupControlContainerTool16.SharedProps.Category = "Find_Datum"
        PopupControlContainerTool16.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnMenus
        PopupControlContainerTool16.SharedProps.ShowInCustomizer = False
        PopupControlContainerTool16.SharedProps.Tag = "<LS:1368#>"
        PopupControlContainerTool17.AllowTearaway = True
        PopupControlContainerTool17.ControlName = "OptDatum"
        PopupControlContainerTool17.DropDownArrowStyle = Infragistics.Win.UltraWinToolbars.DropDownArrowStyle.DropDown
        PopupControlContainerTool17.SharedProps.Caption = "Datum od :"
        PopupControlContainerTool17.SharedProps.Category = "DatumSelect"
        PopupControlContainerTool17.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnMenus
        PopupControlContainerTool17.SharedProps.Tag = "<LS:1369#>"
        Appearance26.Image = Global.Core.My.Resources.Resources.Recycled_16
        ButtonTool27.SharedProps.AppearancesSmall.Appearance = Appearance26
        ButtonTool27.SharedProps.Caption = "Zrušit všechny filtry"
        ButtonTool27.SharedProps.Category = "Nastavení gridu"
        ButtonTool27.SharedProps.Tag = "<LS:1370#>"
        ButtonTool28.SharedProps.Caption = "Poslední 3 měsíce"
        ButtonTool28.SharedProps.Tag = "<LS:1371#>"
        ControlContainerTool31.ControlName = "CboTopSelect"
        ControlContainerTool31.SharedProps.Visible = False
        Appearance31.Image = Global.Core.My.Resources.Resources.DataContainer_MoveNextHS
        ButtonTool32.SharedProps.AppearancesLarge.Appearance = Appearance31
        Appearance28.Image = Global.Core.My.Resources.Resources.timeline_marker
        ButtonTool32.SharedProps.AppearancesSmall.Appearance = Appearance28
        ButtonTool32.SharedProps.Category = "DatumSelect"
        ButtonTool32.SharedProps.Priority = 10
        ButtonTool32.SharedProps.ToolTipTextFormatted = "<span style=""font-weight:bold;"">Přepnutí typu filtru :&edsp;</span><br/>1. datum o" & _
            "d - do&edsp;&edsp;<br/>2. účetní měsíc a rok"
        ButtonTool32.SharedProps.Visible = False
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ControlContainerTool4, ControlContainerTool5, ControlContainerTool6, ControlContainerTool7, ButtonTool2, ControlContainerTool9, ControlContainerTool10, ControlContainerTool11, PopupMenuTool4, PopupControlContainerTool7, ButtonTool17, ButtonTool18, PopupControlContainerTool8, PopupControlContainerTool9, ButtonTool19, LabelTool5, PopupMenuTool7, PopupControlContainerTool12, PopupControlContainerTool13, PopupControlContainerTool14, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ComboBoxTool2, TextBoxTool2, ControlContainerTool23, ControlContainerTool24, ControlContainerTool25, ControlContainerTool27, ControlContainerTool28, ControlContainerTool29, LabelTool6, LabelTool7, LabelTool8, PopupMenuTool8, ControlContainerTool30, PopupControlContainerTool15, PopupMenuTool9, PopupControlContainerTool16, PopupControlContainerTool17, ButtonTool27, ButtonTool28, ControlContainerTool31, ButtonTool32})
        '
        '_AXFindBar_Toolbars_Dock_Area_Right
        '
        Me._AXFindBar_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._AXFindBar_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(946, 31)
        Me._AXFindBar_Toolbars_Dock_Area_Right.Name = "_AXFindBar_Toolbars_Dock_Area_Right"
        Me._AXFindBar_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 509)
        Me._AXFindBar_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AXFindBar_Toolbars_Dock_Area_Top
        '
        Me._AXFindBar_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._AXFindBar_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._AXFindBar_Toolbars_Dock_Area_Top.Name = "_AXFindBar_Toolbars_Dock_Area_Top"
        Me._AXFindBar_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(946, 31)
        Me._AXFindBar_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_AXFindBar_Toolbars_Dock_Area_Bottom
        '
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 540)
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Name = "_AXFindBar_Toolbars_Dock_Area_Bottom"
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(946, 0)
        Me._AXFindBar_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.UltraButton1)
        Me.Panel9.Location = New System.Drawing.Point(552, 419)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(145, 75)
        Me.Panel9.TabIndex = 339
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(35, 6)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(70, 60)
        Me.UltraButton1.TabIndex = 0
        Me.UltraButton1.Text = "UltraButton1"
        '
        'UltraToolbarsDockArea3
        '
        Me.UltraToolbarsDockArea3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea3.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea3.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea3.Location = New System.Drawing.Point(0, 31)
        Me.UltraToolbarsDockArea3.Name = "UltraToolbarsDockArea3"
        Me.UltraToolbarsDockArea3.Size = New System.Drawing.Size(0, 509)
        Me.UltraToolbarsDockArea3.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsDockArea4
        '
        Me.UltraToolbarsDockArea4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea4.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsDockArea4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea4.Location = New System.Drawing.Point(946, 31)
        Me.UltraToolbarsDockArea4.Name = "UltraToolbarsDockArea4"
        Me.UltraToolbarsDockArea4.Size = New System.Drawing.Size(0, 509)
        Me.UltraToolbarsDockArea4.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'pn_Find_Date
        '
        Me.pn_Find_Date.Controls.Add(Me.dt_FromDokl)
        Me.pn_Find_Date.Controls.Add(Me.dt_ToDokl)
        Me.pn_Find_Date.Controls.Add(Me.ChkDatum)
        Me.pn_Find_Date.Location = New System.Drawing.Point(98, 80)
        Me.pn_Find_Date.Name = "pn_Find_Date"
        Me.pn_Find_Date.Size = New System.Drawing.Size(302, 36)
        Me.InboxControlStyler1.SetStyleSettings(Me.pn_Find_Date, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.pn_Find_Date.TabIndex = 276
        '
        'pn_Find_Text
        '
        Me.pn_Find_Text.Controls.Add(Me.TxtFind_t)
        Me.pn_Find_Text.Location = New System.Drawing.Point(98, 124)
        Me.pn_Find_Text.Name = "pn_Find_Text"
        Me.pn_Find_Text.Size = New System.Drawing.Size(302, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.pn_Find_Text, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.pn_Find_Text.TabIndex = 277
        '
        'pn_FindValue
        '
        Me.pn_FindValue.Controls.Add(Me.nm_CastkaOd)
        Me.pn_FindValue.Controls.Add(Me.nm_CastkaDo)
        Me.pn_FindValue.Controls.Add(Me.ChkCastka)
        Me.pn_FindValue.Location = New System.Drawing.Point(98, 154)
        Me.pn_FindValue.Name = "pn_FindValue"
        Me.pn_FindValue.Size = New System.Drawing.Size(302, 49)
        Me.InboxControlStyler1.SetStyleSettings(Me.pn_FindValue, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.pn_FindValue.TabIndex = 278
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CboUCTMesic)
        Me.Panel1.Controls.Add(Me.UltraCurrencyEditor1)
        Me.Panel1.Controls.Add(Me.UltraCurrencyEditor2)
        Me.Panel1.Controls.Add(Me.ChkUCTMesic)
        Me.Panel1.Location = New System.Drawing.Point(428, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(334, 46)
        Me.Panel1.TabIndex = 295
        '
        'UltraCurrencyEditor1
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor1.Appearance = Appearance12
        Me.UltraCurrencyEditor1.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCurrencyEditor1.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor1.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor1.Name = "UltraCurrencyEditor1"
        Me.UltraCurrencyEditor1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor1.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor1.TabIndex = 255
        '
        'UltraCurrencyEditor2
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor2.Appearance = Appearance11
        Me.UltraCurrencyEditor2.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCurrencyEditor2.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor2.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor2.Name = "UltraCurrencyEditor2"
        Me.UltraCurrencyEditor2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor2.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor2.TabIndex = 256
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Cbo_Ctvrtleti)
        Me.Panel6.Controls.Add(Me.UltraCurrencyEditor3)
        Me.Panel6.Controls.Add(Me.UltraCurrencyEditor4)
        Me.Panel6.Controls.Add(Me.pn_GridOptions)
        Me.Panel6.Controls.Add(Me.CboUCTRok)
        Me.Panel6.Controls.Add(Me.ChkCtvrtleti)
        Me.Panel6.Controls.Add(Me.CboVzhled)
        Me.Panel6.Controls.Add(Me.ChkUCTRok)
        Me.Panel6.Controls.Add(Me.pn_Columns)
        Me.Panel6.Location = New System.Drawing.Point(29, 208)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(517, 327)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel6, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel6.TabIndex = 296
        '
        'UltraCurrencyEditor3
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor3.Appearance = Appearance10
        Me.UltraCurrencyEditor3.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCurrencyEditor3.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor3.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor3.Name = "UltraCurrencyEditor3"
        Me.UltraCurrencyEditor3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor3.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor3.TabIndex = 255
        '
        'UltraCurrencyEditor4
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor4.Appearance = Appearance20
        Me.UltraCurrencyEditor4.BackColor = System.Drawing.Color.White
        Me.UltraCurrencyEditor4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCurrencyEditor4.FormatString = "## ### ##0.00"
        Me.UltraCurrencyEditor4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraCurrencyEditor4.MaskInput = "nnnnnnnn.nn"
        Me.UltraCurrencyEditor4.Name = "UltraCurrencyEditor4"
        Me.UltraCurrencyEditor4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraCurrencyEditor4.Size = New System.Drawing.Size(66, 19)
        Me.UltraCurrencyEditor4.TabIndex = 256
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(768, 76)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(152, 126)
        Me.Panel8.TabIndex = 303
        '
        'pn_Vzhled
        '
        Me.pn_Vzhled.Controls.Add(Me.lblNazevVzhledu)
        Me.pn_Vzhled.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn_Vzhled.Location = New System.Drawing.Point(0, 31)
        Me.pn_Vzhled.Name = "pn_Vzhled"
        Me.pn_Vzhled.Size = New System.Drawing.Size(946, 16)
        Me.pn_Vzhled.TabIndex = 332
        '
        'lblNazevVzhledu
        '
        Me.lblNazevVzhledu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNazevVzhledu.Location = New System.Drawing.Point(0, 0)
        Me.lblNazevVzhledu.Name = "lblNazevVzhledu"
        Me.lblNazevVzhledu.Size = New System.Drawing.Size(946, 16)
        Me.lblNazevVzhledu.TabIndex = 0
        Me.lblNazevVzhledu.Text = "UltraLabel1"
        '
        'CboTopSelect
        '
        Me.CboTopSelect.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboTopSelect.ButtonStyle = CType(3, Infragistics.Win.UIElementButtonStyle)
        Me.CboTopSelect.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboTopSelect.Location = New System.Drawing.Point(490, 500)
        Me.CboTopSelect.Name = "CboTopSelect"
        Me.CboTopSelect.Size = New System.Drawing.Size(156, 19)
        Me.CboTopSelect.TabIndex = 288
        '
        'InboxControlStyler1
        '
        Me.InboxControlStyler1.ApplyAppStyling = Infragistics.Win.AppStyling.Runtime.ApplyAppStyling.None
        '
        'AXFindBar
        '
        Me.Controls.Add(Me.CboTopSelect)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.pn_Vzhled)
        Me.Controls.Add(Me.OptText)
        Me.Controls.Add(Me.OptDatum)
        Me.Controls.Add(Me.PnlWindows)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pn_FindValue)
        Me.Controls.Add(Me.pn_Find_Text)
        Me.Controls.Add(Me.pn_Find_Date)
        Me.Controls.Add(Me.DtUcetni)
        Me.Controls.Add(Me.UltraToolbarsDockArea4)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me.UltraToolbarsDockArea3)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._AXFindBar_Toolbars_Dock_Area_Bottom)
        Me.Name = "AXFindBar"
        Me.Size = New System.Drawing.Size(946, 540)
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        CType(Me.DtUcetni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboUCTRok, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkUCTMesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboUCTMesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkCtvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cbo_Ctvrtleti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_FromDokl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_ToDokl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkCastka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_CastkaDo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Columns.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.cp_ForeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.cp_BackColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboVzhled, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.OptText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlWindows.ResumeLayout(False)
        CType(Me.OptDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFind_t, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.pn_Find_Date.ResumeLayout(False)
        Me.pn_Find_Date.PerformLayout()
        Me.pn_Find_Text.ResumeLayout(False)
        Me.pn_Find_Text.PerformLayout()
        Me.pn_FindValue.ResumeLayout(False)
        Me.pn_FindValue.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.UltraCurrencyEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCurrencyEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.UltraCurrencyEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCurrencyEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn_Vzhled.ResumeLayout(False)
        CType(Me.CboTopSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
