Namespace Setting.ActiveXControls.EditForms
Partial Class addMzdaPolozka
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPodminkaNarustZiskuObdobi_Do = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPodminkaNarustObratuObdobi_Do = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboSmerZisk = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboSmerObrat = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optAplikaceMesicni = New System.Windows.Forms.RadioButton()
        Me.optAplikaceRocni = New System.Windows.Forms.RadioButton()
        Me.optAplikaceKvartalni = New System.Windows.Forms.RadioButton()
        Me.cboOperator1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPodminkaNarustZiskuObdobi = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboPodminkaNarustZiskuObdobi = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmPodminkaNarustZiskuObdobi_Od = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboAplikaceKvartal_4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboAplikaceKvartal_3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboAplikaceKvartal_2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboAplikaceKvartal_1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.optPevnaCastka = New System.Windows.Forms.RadioButton()
        Me.optPevnyKoeficient = New System.Windows.Forms.RadioButton()
        Me.cboAplikaceRok_1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.optCastkaDlePromenne = New System.Windows.Forms.RadioButton()
        Me.nmCastkaPevna = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmKoeficientPevny = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboTypLimituObdobi = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboZdrojovaCastka2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPomerovatPoctemDni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboPromenna = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboOperatorVypocetPromenna = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmKoeficientPromenna = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmCastkaNadrizenyMax = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboOperator2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.nmCastkaNadrizenyMin = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmKoeficientNadrizenyMax = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmKoeficientNadrizenyMin = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboOperator5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboPodminka = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPodminka = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkPodminkaNarustObratuObdobi = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboPodminkaDny = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboPodminkaNarustObratuObdobi = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboPodminkaMesice = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPodminkaNarustObratuObdobi_Od = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cboPodminkaRoky = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkPodminkaOdpracovanaDoba = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.optCastkaNadrizeny = New System.Windows.Forms.RadioButton()
        Me.cboOperator3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.optKoeficientNadrizeny = New System.Windows.Forms.RadioButton()
        Me.cboZdrojovaCastka4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboOperator4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.addMzdaPolozka_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.nmPodminkaNarustZiskuObdobi_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPodminkaNarustObratuObdobi_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSmerZisk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSmerObrat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboOperator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminkaNarustZiskuObdobi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPodminkaNarustZiskuObdobi_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAplikaceKvartal_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAplikaceKvartal_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAplikaceKvartal_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAplikaceKvartal_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAplikaceRok_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCastkaPevna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoeficientPevny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTypLimituObdobi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdrojovaCastka2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboPromenna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboOperatorVypocetPromenna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoeficientPromenna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCastkaNadrizenyMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOperator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCastkaNadrizenyMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoeficientNadrizenyMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmKoeficientNadrizenyMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOperator5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminkaDny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminkaNarustObratuObdobi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminkaMesice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmPodminkaNarustObratuObdobi_Od, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPodminkaRoky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOperator3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboZdrojovaCastka4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOperator4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.addMzdaPolozka_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl1.Controls.Add(Me.nmPodminkaNarustZiskuObdobi_Do)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl1.Controls.Add(Me.nmPodminkaNarustObratuObdobi_Do)
        Me.UltraTabPageControl1.Controls.Add(Me.cboSmerZisk)
        Me.UltraTabPageControl1.Controls.Add(Me.cboSmerObrat)
        Me.UltraTabPageControl1.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl1.Controls.Add(Me.cboOperator1)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPodminkaNarustZiskuObdobi)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminkaNarustZiskuObdobi)
        Me.UltraTabPageControl1.Controls.Add(Me.nmPodminkaNarustZiskuObdobi_Od)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAplikaceKvartal_4)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAplikaceKvartal_3)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAplikaceKvartal_2)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAplikaceKvartal_1)
        Me.UltraTabPageControl1.Controls.Add(Me.optPevnaCastka)
        Me.UltraTabPageControl1.Controls.Add(Me.optPevnyKoeficient)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAplikaceRok_1)
        Me.UltraTabPageControl1.Controls.Add(Me.optCastkaDlePromenne)
        Me.UltraTabPageControl1.Controls.Add(Me.nmCastkaPevna)
        Me.UltraTabPageControl1.Controls.Add(Me.nmKoeficientPevny)
        Me.UltraTabPageControl1.Controls.Add(Me.cboTypLimituObdobi)
        Me.UltraTabPageControl1.Controls.Add(Me.cboZdrojovaCastka2)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPomerovatPoctemDni)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl1.Controls.Add(Me.CboPromenna)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.CboOperatorVypocetPromenna)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.nmKoeficientPromenna)
        Me.UltraTabPageControl1.Controls.Add(Me.nmCastkaNadrizenyMax)
        Me.UltraTabPageControl1.Controls.Add(Me.cboOperator2)
        Me.UltraTabPageControl1.Controls.Add(Me.nmCastkaNadrizenyMin)
        Me.UltraTabPageControl1.Controls.Add(Me.nmKoeficientNadrizenyMax)
        Me.UltraTabPageControl1.Controls.Add(Me.nmKoeficientNadrizenyMin)
        Me.UltraTabPageControl1.Controls.Add(Me.cboOperator5)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminka)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPodminka)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPodminkaNarustObratuObdobi)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminkaDny)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminkaNarustObratuObdobi)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminkaMesice)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.nmPodminkaNarustObratuObdobi_Od)
        Me.UltraTabPageControl1.Controls.Add(Me.cboPodminkaRoky)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPodminkaOdpracovanaDoba)
        Me.UltraTabPageControl1.Controls.Add(Me.optCastkaNadrizeny)
        Me.UltraTabPageControl1.Controls.Add(Me.cboOperator3)
        Me.UltraTabPageControl1.Controls.Add(Me.optKoeficientNadrizeny)
        Me.UltraTabPageControl1.Controls.Add(Me.cboZdrojovaCastka4)
        Me.UltraTabPageControl1.Controls.Add(Me.cboOperator4)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(880, 462)
        '
        'UltraLabel6
        '
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance3
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(857, 259)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(19, 21)
        Me.UltraLabel6.TabIndex = 392
        Me.UltraLabel6.Text = "%"
        '
        'nmPodminkaNarustZiskuObdobi_Do
        '
        Me.nmPodminkaNarustZiskuObdobi_Do.FormatString = "#0.000"
        Me.nmPodminkaNarustZiskuObdobi_Do.Location = New System.Drawing.Point(770, 259)
        Me.nmPodminkaNarustZiskuObdobi_Do.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustZiskuObdobi_Do.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustZiskuObdobi_Do.MaskInput = "nnnn.nnn"
        Me.nmPodminkaNarustZiskuObdobi_Do.MaxValue = 9999.999R
        Me.nmPodminkaNarustZiskuObdobi_Do.MinValue = 0
        Me.nmPodminkaNarustZiskuObdobi_Do.Name = "nmPodminkaNarustZiskuObdobi_Do"
        Me.nmPodminkaNarustZiskuObdobi_Do.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmPodminkaNarustZiskuObdobi_Do.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPodminkaNarustZiskuObdobi_Do.Size = New System.Drawing.Size(81, 21)
        Me.nmPodminkaNarustZiskuObdobi_Do.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPodminkaNarustZiskuObdobi_Do.TabIndex = 390
        '
        'UltraLabel15
        '
        Appearance23.TextHAlignAsString = "Left"
        Appearance23.TextVAlignAsString = "Middle"
        Me.UltraLabel15.Appearance = Appearance23
        Me.UltraLabel15.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel15.Location = New System.Drawing.Point(857, 232)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(19, 21)
        Me.UltraLabel15.TabIndex = 389
        Me.UltraLabel15.Text = "%"
        '
        'nmPodminkaNarustObratuObdobi_Do
        '
        Me.nmPodminkaNarustObratuObdobi_Do.FormatString = "#0.000"
        Me.nmPodminkaNarustObratuObdobi_Do.Location = New System.Drawing.Point(770, 232)
        Me.nmPodminkaNarustObratuObdobi_Do.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustObratuObdobi_Do.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustObratuObdobi_Do.MaskInput = "nnnn.nnn"
        Me.nmPodminkaNarustObratuObdobi_Do.MaxValue = 9999.999R
        Me.nmPodminkaNarustObratuObdobi_Do.MinValue = 0
        Me.nmPodminkaNarustObratuObdobi_Do.Name = "nmPodminkaNarustObratuObdobi_Do"
        Me.nmPodminkaNarustObratuObdobi_Do.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmPodminkaNarustObratuObdobi_Do.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPodminkaNarustObratuObdobi_Do.Size = New System.Drawing.Size(81, 21)
        Me.nmPodminkaNarustObratuObdobi_Do.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPodminkaNarustObratuObdobi_Do.TabIndex = 387
        '
        'cboSmerZisk
        '
        Me.cboSmerZisk.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboSmerZisk.Location = New System.Drawing.Point(215, 259)
        Me.cboSmerZisk.Name = "cboSmerZisk"
        Me.cboSmerZisk.Size = New System.Drawing.Size(78, 21)
        Me.cboSmerZisk.TabIndex = 386
        '
        'cboSmerObrat
        '
        Me.cboSmerObrat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboSmerObrat.Location = New System.Drawing.Point(215, 233)
        Me.cboSmerObrat.Name = "cboSmerObrat"
        Me.cboSmerObrat.Size = New System.Drawing.Size(78, 21)
        Me.cboSmerObrat.TabIndex = 385
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.optAplikaceMesicni)
        Me.Panel1.Controls.Add(Me.optAplikaceRocni)
        Me.Panel1.Controls.Add(Me.optAplikaceKvartalni)
        Me.Panel1.Location = New System.Drawing.Point(21, 328)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(191, 73)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel1.TabIndex = 384
        '
        'optAplikaceMesicni
        '
        Me.optAplikaceMesicni.BackColor = System.Drawing.Color.Transparent
        Me.optAplikaceMesicni.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceMesicni.Location = New System.Drawing.Point(3, 3)
        Me.optAplikaceMesicni.Name = "optAplikaceMesicni"
        Me.optAplikaceMesicni.Size = New System.Drawing.Size(185, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optAplikaceMesicni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optAplikaceMesicni.TabIndex = 365
        Me.optAplikaceMesicni.TabStop = True
        Me.optAplikaceMesicni.Text = "Aplikovat měsíčně"
        Me.optAplikaceMesicni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceMesicni.UseVisualStyleBackColor = False
        '
        'optAplikaceRocni
        '
        Me.optAplikaceRocni.BackColor = System.Drawing.Color.Transparent
        Me.optAplikaceRocni.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceRocni.Location = New System.Drawing.Point(3, 51)
        Me.optAplikaceRocni.Name = "optAplikaceRocni"
        Me.optAplikaceRocni.Size = New System.Drawing.Size(185, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optAplikaceRocni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optAplikaceRocni.TabIndex = 366
        Me.optAplikaceRocni.TabStop = True
        Me.optAplikaceRocni.Text = "Aplikovat ročně"
        Me.optAplikaceRocni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceRocni.UseVisualStyleBackColor = False
        '
        'optAplikaceKvartalni
        '
        Me.optAplikaceKvartalni.BackColor = System.Drawing.Color.Transparent
        Me.optAplikaceKvartalni.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceKvartalni.Location = New System.Drawing.Point(3, 27)
        Me.optAplikaceKvartalni.Name = "optAplikaceKvartalni"
        Me.optAplikaceKvartalni.Size = New System.Drawing.Size(185, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optAplikaceKvartalni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optAplikaceKvartalni.TabIndex = 368
        Me.optAplikaceKvartalni.TabStop = True
        Me.optAplikaceKvartalni.Text = "Aplikovat kvartálně"
        Me.optAplikaceKvartalni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optAplikaceKvartalni.UseVisualStyleBackColor = False
        '
        'cboOperator1
        '
        Me.cboOperator1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOperator1.Location = New System.Drawing.Point(216, 29)
        Me.cboOperator1.Name = "cboOperator1"
        Me.cboOperator1.Size = New System.Drawing.Size(39, 21)
        Me.cboOperator1.TabIndex = 378
        '
        'UltraLabel13
        '
        Appearance90.TextHAlignAsString = "Left"
        Appearance90.TextVAlignAsString = "Middle"
        Me.UltraLabel13.Appearance = Appearance90
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(726, 259)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(19, 21)
        Me.UltraLabel13.TabIndex = 377
        Me.UltraLabel13.Text = "%"
        '
        'UltraLabel14
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel14.Appearance = Appearance2
        Me.UltraLabel14.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel14.Location = New System.Drawing.Point(605, 259)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(33, 21)
        Me.UltraLabel14.TabIndex = 376
        Me.UltraLabel14.Text = "od :"
        '
        'chkPodminkaNarustZiskuObdobi
        '
        Appearance89.TextHAlignAsString = "Right"
        Me.chkPodminkaNarustZiskuObdobi.Appearance = Appearance89
        Me.chkPodminkaNarustZiskuObdobi.BackColor = System.Drawing.Color.Transparent
        Me.chkPodminkaNarustZiskuObdobi.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPodminkaNarustZiskuObdobi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPodminkaNarustZiskuObdobi.Location = New System.Drawing.Point(3, 262)
        Me.chkPodminkaNarustZiskuObdobi.Name = "chkPodminkaNarustZiskuObdobi"
        Me.chkPodminkaNarustZiskuObdobi.Size = New System.Drawing.Size(206, 20)
        Me.chkPodminkaNarustZiskuObdobi.TabIndex = 373
        Me.chkPodminkaNarustZiskuObdobi.Text = "Aplikovat jen při změně zisku"
        '
        'cboPodminkaNarustZiskuObdobi
        '
        Me.cboPodminkaNarustZiskuObdobi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPodminkaNarustZiskuObdobi.Location = New System.Drawing.Point(299, 260)
        Me.cboPodminkaNarustZiskuObdobi.Name = "cboPodminkaNarustZiskuObdobi"
        Me.cboPodminkaNarustZiskuObdobi.Size = New System.Drawing.Size(295, 21)
        Me.cboPodminkaNarustZiskuObdobi.TabIndex = 374
        '
        'nmPodminkaNarustZiskuObdobi_Od
        '
        Me.nmPodminkaNarustZiskuObdobi_Od.FormatString = "#0.000"
        Me.nmPodminkaNarustZiskuObdobi_Od.Location = New System.Drawing.Point(644, 259)
        Me.nmPodminkaNarustZiskuObdobi_Od.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustZiskuObdobi_Od.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustZiskuObdobi_Od.MaskInput = "nnnn.nnn"
        Me.nmPodminkaNarustZiskuObdobi_Od.MaxValue = 9999.999R
        Me.nmPodminkaNarustZiskuObdobi_Od.MinValue = 0
        Me.nmPodminkaNarustZiskuObdobi_Od.Name = "nmPodminkaNarustZiskuObdobi_Od"
        Me.nmPodminkaNarustZiskuObdobi_Od.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmPodminkaNarustZiskuObdobi_Od.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPodminkaNarustZiskuObdobi_Od.Size = New System.Drawing.Size(81, 21)
        Me.nmPodminkaNarustZiskuObdobi_Od.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPodminkaNarustZiskuObdobi_Od.TabIndex = 375
        '
        'cboAplikaceKvartal_4
        '
        Me.cboAplikaceKvartal_4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAplikaceKvartal_4.Location = New System.Drawing.Point(561, 356)
        Me.cboAplikaceKvartal_4.Name = "cboAplikaceKvartal_4"
        Me.cboAplikaceKvartal_4.Size = New System.Drawing.Size(111, 21)
        Me.cboAplikaceKvartal_4.TabIndex = 372
        '
        'cboAplikaceKvartal_3
        '
        Me.cboAplikaceKvartal_3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAplikaceKvartal_3.Location = New System.Drawing.Point(447, 356)
        Me.cboAplikaceKvartal_3.Name = "cboAplikaceKvartal_3"
        Me.cboAplikaceKvartal_3.Size = New System.Drawing.Size(111, 21)
        Me.cboAplikaceKvartal_3.TabIndex = 371
        '
        'cboAplikaceKvartal_2
        '
        Me.cboAplikaceKvartal_2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAplikaceKvartal_2.Location = New System.Drawing.Point(332, 356)
        Me.cboAplikaceKvartal_2.Name = "cboAplikaceKvartal_2"
        Me.cboAplikaceKvartal_2.Size = New System.Drawing.Size(111, 21)
        Me.cboAplikaceKvartal_2.TabIndex = 370
        '
        'cboAplikaceKvartal_1
        '
        Me.cboAplikaceKvartal_1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAplikaceKvartal_1.Location = New System.Drawing.Point(215, 356)
        Me.cboAplikaceKvartal_1.Name = "cboAplikaceKvartal_1"
        Me.cboAplikaceKvartal_1.Size = New System.Drawing.Size(111, 21)
        Me.cboAplikaceKvartal_1.TabIndex = 369
        '
        'optPevnaCastka
        '
        Me.optPevnaCastka.BackColor = System.Drawing.Color.Transparent
        Me.optPevnaCastka.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPevnaCastka.Location = New System.Drawing.Point(3, 26)
        Me.optPevnaCastka.Name = "optPevnaCastka"
        Me.optPevnaCastka.Size = New System.Drawing.Size(206, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optPevnaCastka, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optPevnaCastka.TabIndex = 0
        Me.optPevnaCastka.TabStop = True
        Me.optPevnaCastka.Text = "Pevná částka"
        Me.optPevnaCastka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPevnaCastka.UseVisualStyleBackColor = False
        '
        'optPevnyKoeficient
        '
        Me.optPevnyKoeficient.BackColor = System.Drawing.Color.Transparent
        Me.optPevnyKoeficient.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPevnyKoeficient.Location = New System.Drawing.Point(3, 56)
        Me.optPevnyKoeficient.Name = "optPevnyKoeficient"
        Me.optPevnyKoeficient.Size = New System.Drawing.Size(206, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optPevnyKoeficient, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optPevnyKoeficient.TabIndex = 1
        Me.optPevnyKoeficient.TabStop = True
        Me.optPevnyKoeficient.Text = "Pevný koeficient"
        Me.optPevnyKoeficient.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPevnyKoeficient.UseVisualStyleBackColor = False
        '
        'cboAplikaceRok_1
        '
        Me.cboAplikaceRok_1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAplikaceRok_1.Location = New System.Drawing.Point(215, 380)
        Me.cboAplikaceRok_1.Name = "cboAplikaceRok_1"
        Me.cboAplikaceRok_1.Size = New System.Drawing.Size(111, 21)
        Me.cboAplikaceRok_1.TabIndex = 367
        '
        'optCastkaDlePromenne
        '
        Me.optCastkaDlePromenne.BackColor = System.Drawing.Color.Transparent
        Me.optCastkaDlePromenne.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCastkaDlePromenne.Location = New System.Drawing.Point(3, 134)
        Me.optCastkaDlePromenne.Name = "optCastkaDlePromenne"
        Me.optCastkaDlePromenne.Size = New System.Drawing.Size(206, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optCastkaDlePromenne, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optCastkaDlePromenne.TabIndex = 3
        Me.optCastkaDlePromenne.TabStop = True
        Me.optCastkaDlePromenne.Text = "Částka dle proměnné"
        Me.optCastkaDlePromenne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCastkaDlePromenne.UseVisualStyleBackColor = False
        '
        'nmCastkaPevna
        '
        Me.nmCastkaPevna.FormatString = "# ### ##0.00"
        Me.nmCastkaPevna.Location = New System.Drawing.Point(260, 29)
        Me.nmCastkaPevna.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmCastkaPevna.MaskInput = "nnnnnnn.nn"
        Me.nmCastkaPevna.Name = "nmCastkaPevna"
        Me.nmCastkaPevna.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmCastkaPevna.Size = New System.Drawing.Size(114, 21)
        Me.nmCastkaPevna.TabIndex = 4
        '
        'nmKoeficientPevny
        '
        Me.nmKoeficientPevny.FormatString = "#0.0000"
        Me.nmKoeficientPevny.Location = New System.Drawing.Point(261, 56)
        Me.nmKoeficientPevny.MaskInput = "nn.nnnn"
        Me.nmKoeficientPevny.Name = "nmKoeficientPevny"
        Me.nmKoeficientPevny.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKoeficientPevny.Size = New System.Drawing.Size(54, 21)
        Me.nmKoeficientPevny.TabIndex = 5
        '
        'cboTypLimituObdobi
        '
        Me.cboTypLimituObdobi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboTypLimituObdobi.Location = New System.Drawing.Point(215, 287)
        Me.cboTypLimituObdobi.Name = "cboTypLimituObdobi"
        Me.cboTypLimituObdobi.Size = New System.Drawing.Size(182, 21)
        Me.cboTypLimituObdobi.TabIndex = 364
        '
        'cboZdrojovaCastka2
        '
        Me.cboZdrojovaCastka2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZdrojovaCastka2.Location = New System.Drawing.Point(321, 57)
        Me.cboZdrojovaCastka2.Name = "cboZdrojovaCastka2"
        Me.cboZdrojovaCastka2.Size = New System.Drawing.Size(226, 21)
        Me.cboZdrojovaCastka2.TabIndex = 7
        '
        'UltraLabel11
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance1
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(408, 109)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(44, 21)
        Me.UltraLabel11.TabIndex = 363
        Me.UltraLabel11.Text = "max. :"
        '
        'chkPomerovatPoctemDni
        '
        Me.chkPomerovatPoctemDni.Location = New System.Drawing.Point(215, 427)
        Me.chkPomerovatPoctemDni.Name = "chkPomerovatPoctemDni"
        Me.chkPomerovatPoctemDni.Size = New System.Drawing.Size(636, 20)
        Me.chkPomerovatPoctemDni.TabIndex = 2
        Me.chkPomerovatPoctemDni.Text = "Poměrovat částku počtem odpracovaných dní"
        '
        'UltraLabel12
        '
        Appearance16.TextHAlignAsString = "Right"
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance16
        Me.UltraLabel12.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel12.Location = New System.Drawing.Point(408, 84)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(44, 21)
        Me.UltraLabel12.TabIndex = 362
        Me.UltraLabel12.Text = "max. :"
        '
        'CboPromenna
        '
        Me.CboPromenna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboPromenna.Location = New System.Drawing.Point(260, 137)
        Me.CboPromenna.Name = "CboPromenna"
        Me.CboPromenna.Size = New System.Drawing.Size(286, 21)
        Me.CboPromenna.TabIndex = 317
        '
        'UltraLabel10
        '
        Appearance17.TextHAlignAsString = "Right"
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraLabel10.Appearance = Appearance17
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(259, 109)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(34, 21)
        Me.UltraLabel10.TabIndex = 361
        Me.UltraLabel10.Text = "min. :"
        '
        'CboOperatorVypocetPromenna
        '
        Me.CboOperatorVypocetPromenna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboOperatorVypocetPromenna.Location = New System.Drawing.Point(552, 138)
        Me.CboOperatorVypocetPromenna.Name = "CboOperatorVypocetPromenna"
        Me.CboOperatorVypocetPromenna.Size = New System.Drawing.Size(41, 21)
        Me.CboOperatorVypocetPromenna.TabIndex = 318
        '
        'UltraLabel9
        '
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel9.Appearance = Appearance14
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(259, 84)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(34, 21)
        Me.UltraLabel9.TabIndex = 360
        Me.UltraLabel9.Text = "min. :"
        '
        'nmKoeficientPromenna
        '
        Me.nmKoeficientPromenna.FormatString = "#0.0000"
        Me.nmKoeficientPromenna.Location = New System.Drawing.Point(599, 138)
        Me.nmKoeficientPromenna.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmKoeficientPromenna.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmKoeficientPromenna.MaskInput = "nn.nnnn"
        Me.nmKoeficientPromenna.MaxValue = 999
        Me.nmKoeficientPromenna.MinValue = 0
        Me.nmKoeficientPromenna.Name = "nmKoeficientPromenna"
        Me.nmKoeficientPromenna.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKoeficientPromenna.Size = New System.Drawing.Size(73, 21)
        Me.nmKoeficientPromenna.TabIndex = 319
        '
        'nmCastkaNadrizenyMax
        '
        Me.nmCastkaNadrizenyMax.FormatString = "# ### ##0.00"
        Me.nmCastkaNadrizenyMax.Location = New System.Drawing.Point(458, 83)
        Me.nmCastkaNadrizenyMax.MaskInput = "n nnn nnn.nn"
        Me.nmCastkaNadrizenyMax.Name = "nmCastkaNadrizenyMax"
        Me.nmCastkaNadrizenyMax.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmCastkaNadrizenyMax.Size = New System.Drawing.Size(89, 21)
        Me.nmCastkaNadrizenyMax.TabIndex = 359
        '
        'cboOperator2
        '
        Me.cboOperator2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOperator2.Location = New System.Drawing.Point(216, 56)
        Me.cboOperator2.Name = "cboOperator2"
        Me.cboOperator2.Size = New System.Drawing.Size(39, 21)
        Me.cboOperator2.TabIndex = 320
        '
        'nmCastkaNadrizenyMin
        '
        Me.nmCastkaNadrizenyMin.FormatString = "# ### ##0.00"
        Me.nmCastkaNadrizenyMin.Location = New System.Drawing.Point(297, 84)
        Me.nmCastkaNadrizenyMin.MaskInput = "n nnn nnn.nn"
        Me.nmCastkaNadrizenyMin.Name = "nmCastkaNadrizenyMin"
        Me.nmCastkaNadrizenyMin.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmCastkaNadrizenyMin.Size = New System.Drawing.Size(109, 21)
        Me.nmCastkaNadrizenyMin.TabIndex = 358
        '
        'nmKoeficientNadrizenyMax
        '
        Me.nmKoeficientNadrizenyMax.FormatString = "#0.0000"
        Me.nmKoeficientNadrizenyMax.Location = New System.Drawing.Point(497, 109)
        Me.nmKoeficientNadrizenyMax.MaskInput = "nn.nnnn"
        Me.nmKoeficientNadrizenyMax.Name = "nmKoeficientNadrizenyMax"
        Me.nmKoeficientNadrizenyMax.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKoeficientNadrizenyMax.Size = New System.Drawing.Size(50, 21)
        Me.nmKoeficientNadrizenyMax.TabIndex = 357
        '
        'nmKoeficientNadrizenyMin
        '
        Me.nmKoeficientNadrizenyMin.FormatString = "#0.0000"
        Me.nmKoeficientNadrizenyMin.Location = New System.Drawing.Point(356, 109)
        Me.nmKoeficientNadrizenyMin.MaskInput = "nn.nnnn"
        Me.nmKoeficientNadrizenyMin.Name = "nmKoeficientNadrizenyMin"
        Me.nmKoeficientNadrizenyMin.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKoeficientNadrizenyMin.Size = New System.Drawing.Size(50, 21)
        Me.nmKoeficientNadrizenyMin.TabIndex = 356
        '
        'cboOperator5
        '
        Me.cboOperator5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOperator5.Location = New System.Drawing.Point(216, 137)
        Me.cboOperator5.Name = "cboOperator5"
        Me.cboOperator5.Size = New System.Drawing.Size(39, 21)
        Me.cboOperator5.TabIndex = 324
        '
        'UltraLabel7
        '
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance15
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(726, 232)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(19, 21)
        Me.UltraLabel7.TabIndex = 354
        Me.UltraLabel7.Text = "%"
        '
        'cboPodminka
        '
        Me.cboPodminka.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPodminka.Location = New System.Drawing.Point(215, 206)
        Me.cboPodminka.Name = "cboPodminka"
        Me.cboPodminka.Size = New System.Drawing.Size(636, 21)
        Me.cboPodminka.TabIndex = 329
        '
        'UltraLabel5
        '
        Appearance13.TextHAlignAsString = "Right"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance13
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(605, 232)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(33, 21)
        Me.UltraLabel5.TabIndex = 352
        Me.UltraLabel5.Text = "od :"
        '
        'chkPodminka
        '
        Appearance92.TextHAlignAsString = "Right"
        Me.chkPodminka.Appearance = Appearance92
        Me.chkPodminka.BackColor = System.Drawing.Color.Transparent
        Me.chkPodminka.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPodminka.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPodminka.Location = New System.Drawing.Point(3, 209)
        Me.chkPodminka.Name = "chkPodminka"
        Me.chkPodminka.Size = New System.Drawing.Size(206, 20)
        Me.chkPodminka.TabIndex = 330
        Me.chkPodminka.Text = "Aplikovat jen při splnění podmínky"
        '
        'UltraLabel4
        '
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance6
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(644, 288)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(40, 21)
        Me.UltraLabel4.TabIndex = 351
        Me.UltraLabel4.Text = "dnech"
        '
        'chkPodminkaNarustObratuObdobi
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.chkPodminkaNarustObratuObdobi.Appearance = Appearance5
        Me.chkPodminkaNarustObratuObdobi.BackColor = System.Drawing.Color.Transparent
        Me.chkPodminkaNarustObratuObdobi.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPodminkaNarustObratuObdobi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPodminkaNarustObratuObdobi.Location = New System.Drawing.Point(3, 235)
        Me.chkPodminkaNarustObratuObdobi.Name = "chkPodminkaNarustObratuObdobi"
        Me.chkPodminkaNarustObratuObdobi.Size = New System.Drawing.Size(206, 20)
        Me.chkPodminkaNarustObratuObdobi.TabIndex = 331
        Me.chkPodminkaNarustObratuObdobi.Text = "Aplikovat jen při změně obratu"
        '
        'cboPodminkaDny
        '
        Me.cboPodminkaDny.Location = New System.Drawing.Point(597, 288)
        Me.cboPodminkaDny.Name = "cboPodminkaDny"
        Me.cboPodminkaDny.Size = New System.Drawing.Size(46, 21)
        Me.cboPodminkaDny.TabIndex = 350
        '
        'cboPodminkaNarustObratuObdobi
        '
        Me.cboPodminkaNarustObratuObdobi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPodminkaNarustObratuObdobi.Location = New System.Drawing.Point(299, 233)
        Me.cboPodminkaNarustObratuObdobi.Name = "cboPodminkaNarustObratuObdobi"
        Me.cboPodminkaNarustObratuObdobi.Size = New System.Drawing.Size(295, 21)
        Me.cboPodminkaNarustObratuObdobi.TabIndex = 332
        '
        'UltraLabel3
        '
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance7
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(542, 288)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(52, 21)
        Me.UltraLabel3.TabIndex = 349
        Me.UltraLabel3.Text = "měsících"
        '
        'cboPodminkaMesice
        '
        Me.cboPodminkaMesice.Location = New System.Drawing.Point(493, 288)
        Me.cboPodminkaMesice.Name = "cboPodminkaMesice"
        Me.cboPodminkaMesice.Size = New System.Drawing.Size(46, 21)
        Me.cboPodminkaMesice.TabIndex = 348
        '
        'UltraLabel2
        '
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(450, 288)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(41, 21)
        Me.UltraLabel2.TabIndex = 347
        Me.UltraLabel2.Text = "letech"
        '
        'nmPodminkaNarustObratuObdobi_Od
        '
        Me.nmPodminkaNarustObratuObdobi_Od.FormatString = "#0.000"
        Me.nmPodminkaNarustObratuObdobi_Od.Location = New System.Drawing.Point(644, 232)
        Me.nmPodminkaNarustObratuObdobi_Od.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustObratuObdobi_Od.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmPodminkaNarustObratuObdobi_Od.MaskInput = "nnnn.nnn"
        Me.nmPodminkaNarustObratuObdobi_Od.MaxValue = 9999.999R
        Me.nmPodminkaNarustObratuObdobi_Od.MinValue = 0
        Me.nmPodminkaNarustObratuObdobi_Od.Name = "nmPodminkaNarustObratuObdobi_Od"
        Me.nmPodminkaNarustObratuObdobi_Od.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmPodminkaNarustObratuObdobi_Od.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPodminkaNarustObratuObdobi_Od.Size = New System.Drawing.Size(81, 21)
        Me.nmPodminkaNarustObratuObdobi_Od.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPodminkaNarustObratuObdobi_Od.TabIndex = 335
        '
        'cboPodminkaRoky
        '
        Me.cboPodminkaRoky.Location = New System.Drawing.Point(403, 288)
        Me.cboPodminkaRoky.Name = "cboPodminkaRoky"
        Me.cboPodminkaRoky.Size = New System.Drawing.Size(46, 21)
        Me.cboPodminkaRoky.TabIndex = 346
        '
        'chkPodminkaOdpracovanaDoba
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.chkPodminkaOdpracovanaDoba.Appearance = Appearance18
        Me.chkPodminkaOdpracovanaDoba.BackColor = System.Drawing.Color.Transparent
        Me.chkPodminkaOdpracovanaDoba.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPodminkaOdpracovanaDoba.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPodminkaOdpracovanaDoba.Location = New System.Drawing.Point(3, 288)
        Me.chkPodminkaOdpracovanaDoba.Name = "chkPodminkaOdpracovanaDoba"
        Me.chkPodminkaOdpracovanaDoba.Size = New System.Drawing.Size(206, 20)
        Me.chkPodminkaOdpracovanaDoba.TabIndex = 345
        Me.chkPodminkaOdpracovanaDoba.Text = "Aplikovat jen při odpracovaných"
        '
        'optCastkaNadrizeny
        '
        Me.optCastkaNadrizeny.BackColor = System.Drawing.Color.Transparent
        Me.optCastkaNadrizeny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCastkaNadrizeny.Location = New System.Drawing.Point(3, 80)
        Me.optCastkaNadrizeny.Name = "optCastkaNadrizeny"
        Me.optCastkaNadrizeny.Size = New System.Drawing.Size(206, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optCastkaNadrizeny, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optCastkaNadrizeny.TabIndex = 337
        Me.optCastkaNadrizeny.TabStop = True
        Me.optCastkaNadrizeny.Text = "Částka zadaná nadřízeným"
        Me.optCastkaNadrizeny.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optCastkaNadrizeny.UseVisualStyleBackColor = False
        '
        'cboOperator3
        '
        Me.cboOperator3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOperator3.Location = New System.Drawing.Point(216, 83)
        Me.cboOperator3.Name = "cboOperator3"
        Me.cboOperator3.Size = New System.Drawing.Size(39, 21)
        Me.cboOperator3.TabIndex = 344
        '
        'optKoeficientNadrizeny
        '
        Me.optKoeficientNadrizeny.BackColor = System.Drawing.Color.Transparent
        Me.optKoeficientNadrizeny.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optKoeficientNadrizeny.Location = New System.Drawing.Point(3, 110)
        Me.optKoeficientNadrizeny.Name = "optKoeficientNadrizeny"
        Me.optKoeficientNadrizeny.Size = New System.Drawing.Size(206, 24)
        Me.InboxControlStyler1.SetStyleSettings(Me.optKoeficientNadrizeny, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.optKoeficientNadrizeny.TabIndex = 338
        Me.optKoeficientNadrizeny.TabStop = True
        Me.optKoeficientNadrizeny.Text = "Koeficient zadaný nadřízeným"
        Me.optKoeficientNadrizeny.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optKoeficientNadrizeny.UseVisualStyleBackColor = False
        '
        'cboZdrojovaCastka4
        '
        Me.cboZdrojovaCastka4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboZdrojovaCastka4.Location = New System.Drawing.Point(552, 109)
        Me.cboZdrojovaCastka4.Name = "cboZdrojovaCastka4"
        Me.cboZdrojovaCastka4.Size = New System.Drawing.Size(299, 21)
        Me.cboZdrojovaCastka4.TabIndex = 341
        '
        'cboOperator4
        '
        Me.cboOperator4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboOperator4.Location = New System.Drawing.Point(216, 110)
        Me.cboOperator4.Name = "cboOperator4"
        Me.cboOperator4.Size = New System.Drawing.Size(39, 21)
        Me.cboOperator4.TabIndex = 342
        '
        'UltraLabel8
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance12
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Location = New System.Drawing.Point(730, 259)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(34, 21)
        Me.UltraLabel8.TabIndex = 391
        Me.UltraLabel8.Text = "do :"
        '
        'UltraLabel16
        '
        Appearance91.TextHAlignAsString = "Right"
        Appearance91.TextVAlignAsString = "Middle"
        Me.UltraLabel16.Appearance = Appearance91
        Me.UltraLabel16.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel16.Location = New System.Drawing.Point(730, 232)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(34, 21)
        Me.UltraLabel16.TabIndex = 388
        Me.UltraLabel16.Text = "do :"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(833, 450)
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = My.Resources.Resources.Save
        Me.BtnOK.Appearance = Appearance20
        Me.BtnOK.Location = New System.Drawing.Point(726, 597)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 311
        Me.BtnOK.Text = "Uložit"
        '
        'Label5
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance4
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(14, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 18)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Název položky :"
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(150, 12)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(589, 21)
        Me.txtNazev.TabIndex = 310
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(814, 597)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 312
        Me.BtnStorno.Text = "Zavřít"
        '
        'UltraLabel1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(72, 39)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 18)
        Me.UltraLabel1.TabIndex = 315
        Me.UltraLabel1.Text = "Popis :"
        '
        'txtPopis
        '
        Me.txtPopis.AcceptsReturn = True
        Me.txtPopis.AcceptsTab = True
        Me.txtPopis.Location = New System.Drawing.Point(150, 39)
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(589, 58)
        Me.txtPopis.TabIndex = 314
        '
        'addMzdaPolozka_Fill_Panel
        '
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.UltraButton2)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.UltraButton1)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.Label5)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.addMzdaPolozka_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.addMzdaPolozka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.addMzdaPolozka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.addMzdaPolozka_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.addMzdaPolozka_Fill_Panel.Name = "addMzdaPolozka_Fill_Panel"
        Me.addMzdaPolozka_Fill_Panel.Size = New System.Drawing.Size(902, 631)
        Me.InboxControlStyler1.SetStyleSettings(Me.addMzdaPolozka_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.addMzdaPolozka_Fill_Panel.TabIndex = 0
        '
        'UltraButton2
        '
        Me.UltraButton2.Location = New System.Drawing.Point(542, 599)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton2.TabIndex = 394
        Me.UltraButton2.Text = "UltraButton2"
        Me.UltraButton2.Visible = False
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(461, 599)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton1.TabIndex = 393
        Me.UltraButton1.Text = "UltraButton1"
        Me.UltraButton1.Visible = False
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(12, 103)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(884, 488)
        Me.UltraTabControl1.TabIndex = 317
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Nastavení výpočtu"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(880, 462)
        '
        '_addMzdaPolozka_Toolbars_Dock_Area_Left
        '
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.Name = "_addMzdaPolozka_Toolbars_Dock_Area_Left"
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 631)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        '
        '_addMzdaPolozka_Toolbars_Dock_Area_Right
        '
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(906, 24)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.Name = "_addMzdaPolozka_Toolbars_Dock_Area_Right"
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 631)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_addMzdaPolozka_Toolbars_Dock_Area_Top
        '
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.Name = "_addMzdaPolozka_Toolbars_Dock_Area_Top"
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(910, 24)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_addMzdaPolozka_Toolbars_Dock_Area_Bottom
        '
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 655)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.Name = "_addMzdaPolozka_Toolbars_Dock_Area_Bottom"
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(910, 4)
        Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'addMzdaPolozka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 659)
        Me.Controls.Add(Me.addMzdaPolozka_Fill_Panel)
        Me.Controls.Add(Me._addMzdaPolozka_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._addMzdaPolozka_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._addMzdaPolozka_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._addMzdaPolozka_Toolbars_Dock_Area_Bottom)
        Me.Name = "addMzdaPolozka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Návrhář mezd - položka"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.nmPodminkaNarustZiskuObdobi_Do, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPodminkaNarustObratuObdobi_Do, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSmerZisk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSmerObrat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboOperator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminkaNarustZiskuObdobi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPodminkaNarustZiskuObdobi_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAplikaceKvartal_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAplikaceKvartal_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAplikaceKvartal_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAplikaceKvartal_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAplikaceRok_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCastkaPevna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoeficientPevny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTypLimituObdobi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdrojovaCastka2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboPromenna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboOperatorVypocetPromenna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoeficientPromenna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCastkaNadrizenyMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOperator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCastkaNadrizenyMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoeficientNadrizenyMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmKoeficientNadrizenyMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOperator5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminkaDny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminkaNarustObratuObdobi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminkaMesice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPodminkaNarustObratuObdobi_Od, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPodminkaRoky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOperator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboZdrojovaCastka4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOperator4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.addMzdaPolozka_Fill_Panel.ResumeLayout(False)
        Me.addMzdaPolozka_Fill_Panel.PerformLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
