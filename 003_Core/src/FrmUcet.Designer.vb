<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUcet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ChkInventarizace As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtUcet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtUcet2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CboRozvaha = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.CboVysledovka = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.OptPodTyp_SledovatSaldo = New System.Windows.Forms.RadioButton
        Me.OptPodTyp_NeOvlivnujeDP = New System.Windows.Forms.RadioButton
        Me.OptPodTyp_NeSledovatSaldo = New System.Windows.Forms.RadioButton
        Me.OptPodTyp_OvlivnujeDP = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.OptTyp_Zaverkovy_MD = New System.Windows.Forms.RadioButton
        Me.OptTypAktivni = New System.Windows.Forms.RadioButton
        Me.OptTypVynosovy = New System.Windows.Forms.RadioButton
        Me.OptTypPasivni = New System.Windows.Forms.RadioButton
        Me.OptTypNakladovy = New System.Windows.Forms.RadioButton
        Me.OptTyp_Zaverkovy_DL = New System.Windows.Forms.RadioButton
        Me.OptTyp_Podrozvahovy_DL = New System.Windows.Forms.RadioButton
        Me.OptTyp_Podrozvahovy_MD = New System.Windows.Forms.RadioButton
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.OptZaverkovy = New System.Windows.Forms.RadioButton
        Me.OptVysledovkovy = New System.Windows.Forms.RadioButton
        Me.OptRozvahovy = New System.Windows.Forms.RadioButton
        Me.OptPodrozvahovy = New System.Windows.Forms.RadioButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkOpravkovy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkVnitropodnikovy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ChkTechnicky = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ChkInventarizace = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.FrmUcet_Fill_Panel = New System.Windows.Forms.Panel
        Me._FrmUcet_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmUcet_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmUcet_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._FrmUcet_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUcet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.CboRozvaha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboVysledovka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmUcet_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.TxtPoznamka)
        Me.UltraTabPageControl4.Controls.Add(Me.Label13)
        Me.UltraTabPageControl4.Controls.Add(Me.Label2)
        Me.UltraTabPageControl4.Controls.Add(Me.Label7)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtUcet)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtUcet2)
        Me.UltraTabPageControl4.Controls.Add(Me.Label1)
        Me.UltraTabPageControl4.Controls.Add(Me.TxtNazev)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(552, 103)
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPoznamka.Location = New System.Drawing.Point(122, 50)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(422, 46)
        Me.TxtPoznamka.TabIndex = 275
        '
        'Label13
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance1
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(6, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 20)
        Me.Label13.TabIndex = 280
        Me.Label13.Tag = "<LS:742#>"
        Me.Label13.Text = "Popis :"
        '
        'Label2
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance2
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 20)
        Me.Label2.TabIndex = 283
        Me.Label2.Tag = "<LS:739#>"
        Me.Label2.Text = "Syntetika :"
        '
        'Label7
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance3
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:741#>"
        Me.Label7.Text = "Název účtu :"
        '
        'TxtUcet
        '
        Me.TxtUcet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtUcet.Location = New System.Drawing.Point(122, 6)
        Me.TxtUcet.MaxLength = 3
        Me.TxtUcet.Name = "TxtUcet"
        Me.TxtUcet.Size = New System.Drawing.Size(38, 19)
        Me.TxtUcet.TabIndex = 284
        '
        'TxtUcet2
        '
        Me.TxtUcet2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtUcet2.Location = New System.Drawing.Point(222, 6)
        Me.TxtUcet2.MaxLength = 3
        Me.TxtUcet2.Name = "TxtUcet2"
        Me.TxtUcet2.Size = New System.Drawing.Size(38, 19)
        Me.TxtUcet2.TabIndex = 286
        '
        'Label1
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance4
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(162, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 285
        Me.Label1.Tag = "<LS:740#>"
        Me.Label1.Text = "Analytika :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(122, 28)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(422, 19)
        Me.TxtNazev.TabIndex = 287
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CboRozvaha)
        Me.UltraTabPageControl2.Controls.Add(Me.CboVysledovka)
        Me.UltraTabPageControl2.Controls.Add(Me.Label9)
        Me.UltraTabPageControl2.Controls.Add(Me.Label8)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label5)
        Me.UltraTabPageControl2.Controls.Add(Me.Label6)
        Me.UltraTabPageControl2.Controls.Add(Me.Label3)
        Me.UltraTabPageControl2.Controls.Add(Me.OptZaverkovy)
        Me.UltraTabPageControl2.Controls.Add(Me.OptVysledovkovy)
        Me.UltraTabPageControl2.Controls.Add(Me.OptRozvahovy)
        Me.UltraTabPageControl2.Controls.Add(Me.OptPodrozvahovy)
        Me.UltraTabPageControl2.Controls.Add(Me.Label4)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkOpravkovy)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkVnitropodnikovy)
        Me.UltraTabPageControl2.Controls.Add(Me.ChkTechnicky)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(552, 285)
        '
        'CboRozvaha
        '
        Me.CboRozvaha.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboRozvaha.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CboRozvaha.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboRozvaha.Location = New System.Drawing.Point(140, 256)
        Me.CboRozvaha.Name = "CboRozvaha"
        Me.CboRozvaha.Size = New System.Drawing.Size(404, 19)
        Me.CboRozvaha.TabIndex = 312
        '
        'CboVysledovka
        '
        Me.CboVysledovka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboVysledovka.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CboVysledovka.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboVysledovka.Location = New System.Drawing.Point(140, 234)
        Me.CboVysledovka.Name = "CboVysledovka"
        Me.CboVysledovka.Size = New System.Drawing.Size(404, 19)
        Me.CboVysledovka.TabIndex = 311
        '
        'Label9
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance9
        Me.Label9.Location = New System.Drawing.Point(8, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.TabIndex = 310
        Me.Label9.Tag = "<LS:751#>"
        Me.Label9.Text = "Řádek rozvahy :"
        '
        'Label8
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance10
        Me.Label8.Location = New System.Drawing.Point(8, 234)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.TabIndex = 309
        Me.Label8.Tag = "<LS:750#>"
        Me.Label8.Text = "Řádek výsledovky :"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.OptPodTyp_SledovatSaldo)
        Me.Panel2.Controls.Add(Me.OptPodTyp_NeOvlivnujeDP)
        Me.Panel2.Controls.Add(Me.OptPodTyp_NeSledovatSaldo)
        Me.Panel2.Controls.Add(Me.OptPodTyp_OvlivnujeDP)
        Me.Panel2.Location = New System.Drawing.Point(418, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(126, 180)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel2, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel2.TabIndex = 308
        '
        'OptPodTyp_SledovatSaldo
        '
        Me.OptPodTyp_SledovatSaldo.Location = New System.Drawing.Point(2, 2)
        Me.OptPodTyp_SledovatSaldo.Name = "OptPodTyp_SledovatSaldo"
        Me.OptPodTyp_SledovatSaldo.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptPodTyp_SledovatSaldo, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptPodTyp_SledovatSaldo.TabIndex = 292
        Me.OptPodTyp_SledovatSaldo.Tag = "<LS:767#>"
        Me.OptPodTyp_SledovatSaldo.Text = "Sledovat saldo"
        '
        'OptPodTyp_NeOvlivnujeDP
        '
        Me.OptPodTyp_NeOvlivnujeDP.Location = New System.Drawing.Point(2, 68)
        Me.OptPodTyp_NeOvlivnujeDP.Name = "OptPodTyp_NeOvlivnujeDP"
        Me.OptPodTyp_NeOvlivnujeDP.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptPodTyp_NeOvlivnujeDP, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptPodTyp_NeOvlivnujeDP.TabIndex = 295
        Me.OptPodTyp_NeOvlivnujeDP.Tag = "<LS:770#>"
        Me.OptPodTyp_NeOvlivnujeDP.Text = "Neovlivňuje DP"
        '
        'OptPodTyp_NeSledovatSaldo
        '
        Me.OptPodTyp_NeSledovatSaldo.Location = New System.Drawing.Point(2, 24)
        Me.OptPodTyp_NeSledovatSaldo.Name = "OptPodTyp_NeSledovatSaldo"
        Me.OptPodTyp_NeSledovatSaldo.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptPodTyp_NeSledovatSaldo, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptPodTyp_NeSledovatSaldo.TabIndex = 293
        Me.OptPodTyp_NeSledovatSaldo.Tag = "<LS:768#>"
        Me.OptPodTyp_NeSledovatSaldo.Text = "Nesledovat saldo"
        '
        'OptPodTyp_OvlivnujeDP
        '
        Me.OptPodTyp_OvlivnujeDP.Location = New System.Drawing.Point(2, 46)
        Me.OptPodTyp_OvlivnujeDP.Name = "OptPodTyp_OvlivnujeDP"
        Me.OptPodTyp_OvlivnujeDP.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptPodTyp_OvlivnujeDP, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptPodTyp_OvlivnujeDP.TabIndex = 294
        Me.OptPodTyp_OvlivnujeDP.Tag = "<LS:769#>"
        Me.OptPodTyp_OvlivnujeDP.Text = "Ovlivňuje DP"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptTyp_Zaverkovy_MD)
        Me.Panel1.Controls.Add(Me.OptTypAktivni)
        Me.Panel1.Controls.Add(Me.OptTypVynosovy)
        Me.Panel1.Controls.Add(Me.OptTypPasivni)
        Me.Panel1.Controls.Add(Me.OptTypNakladovy)
        Me.Panel1.Controls.Add(Me.OptTyp_Zaverkovy_DL)
        Me.Panel1.Controls.Add(Me.OptTyp_Podrozvahovy_DL)
        Me.Panel1.Controls.Add(Me.OptTyp_Podrozvahovy_MD)
        Me.Panel1.Location = New System.Drawing.Point(292, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(124, 180)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel1.TabIndex = 307
        '
        'OptTyp_Zaverkovy_MD
        '
        Me.OptTyp_Zaverkovy_MD.Location = New System.Drawing.Point(2, 90)
        Me.OptTyp_Zaverkovy_MD.Name = "OptTyp_Zaverkovy_MD"
        Me.OptTyp_Zaverkovy_MD.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTyp_Zaverkovy_MD, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTyp_Zaverkovy_MD.TabIndex = 296
        Me.OptTyp_Zaverkovy_MD.Tag = "<LS:763#>"
        Me.OptTyp_Zaverkovy_MD.Text = "MD"
        '
        'OptTypAktivni
        '
        Me.OptTypAktivni.Location = New System.Drawing.Point(2, 2)
        Me.OptTypAktivni.Name = "OptTypAktivni"
        Me.OptTypAktivni.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTypAktivni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTypAktivni.TabIndex = 292
        Me.OptTypAktivni.Tag = "<LS:759#>"
        Me.OptTypAktivni.Text = "Aktivní"
        '
        'OptTypVynosovy
        '
        Me.OptTypVynosovy.Location = New System.Drawing.Point(2, 68)
        Me.OptTypVynosovy.Name = "OptTypVynosovy"
        Me.OptTypVynosovy.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTypVynosovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTypVynosovy.TabIndex = 295
        Me.OptTypVynosovy.Tag = "<LS:762#>"
        Me.OptTypVynosovy.Text = "Výnosový"
        '
        'OptTypPasivni
        '
        Me.OptTypPasivni.Location = New System.Drawing.Point(2, 24)
        Me.OptTypPasivni.Name = "OptTypPasivni"
        Me.OptTypPasivni.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTypPasivni, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTypPasivni.TabIndex = 293
        Me.OptTypPasivni.Tag = "<LS:760#>"
        Me.OptTypPasivni.Text = "Pasivní"
        '
        'OptTypNakladovy
        '
        Me.OptTypNakladovy.Location = New System.Drawing.Point(2, 46)
        Me.OptTypNakladovy.Name = "OptTypNakladovy"
        Me.OptTypNakladovy.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTypNakladovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTypNakladovy.TabIndex = 294
        Me.OptTypNakladovy.Tag = "<LS:761#>"
        Me.OptTypNakladovy.Text = "Nákladový"
        '
        'OptTyp_Zaverkovy_DL
        '
        Me.OptTyp_Zaverkovy_DL.Location = New System.Drawing.Point(2, 112)
        Me.OptTyp_Zaverkovy_DL.Name = "OptTyp_Zaverkovy_DL"
        Me.OptTyp_Zaverkovy_DL.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTyp_Zaverkovy_DL, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTyp_Zaverkovy_DL.TabIndex = 297
        Me.OptTyp_Zaverkovy_DL.Tag = "<LS:764#>"
        Me.OptTyp_Zaverkovy_DL.Text = "DL"
        '
        'OptTyp_Podrozvahovy_DL
        '
        Me.OptTyp_Podrozvahovy_DL.Location = New System.Drawing.Point(2, 156)
        Me.OptTyp_Podrozvahovy_DL.Name = "OptTyp_Podrozvahovy_DL"
        Me.OptTyp_Podrozvahovy_DL.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTyp_Podrozvahovy_DL, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTyp_Podrozvahovy_DL.TabIndex = 299
        Me.OptTyp_Podrozvahovy_DL.Tag = "<LS:766#>"
        Me.OptTyp_Podrozvahovy_DL.Text = "DL"
        '
        'OptTyp_Podrozvahovy_MD
        '
        Me.OptTyp_Podrozvahovy_MD.Location = New System.Drawing.Point(2, 134)
        Me.OptTyp_Podrozvahovy_MD.Name = "OptTyp_Podrozvahovy_MD"
        Me.OptTyp_Podrozvahovy_MD.Size = New System.Drawing.Size(120, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptTyp_Podrozvahovy_MD, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptTyp_Podrozvahovy_MD.TabIndex = 298
        Me.OptTyp_Podrozvahovy_MD.Tag = "<LS:765#>"
        Me.OptTyp_Podrozvahovy_MD.Text = "MD"
        '
        'Label5
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance11
        Me.Label5.Location = New System.Drawing.Point(134, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 20)
        Me.Label5.TabIndex = 305
        Me.Label5.Tag = "<LS:757#>"
        Me.Label5.Text = "Zůstatek sledovat na straně :"
        '
        'Label6
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance6
        Me.Label6.Location = New System.Drawing.Point(134, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 20)
        Me.Label6.TabIndex = 306
        Me.Label6.Tag = "<LS:758#>"
        Me.Label6.Text = "Zůstatek sledovat na straně :"
        '
        'Label3
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance7
        Me.Label3.Location = New System.Drawing.Point(134, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 20)
        Me.Label3.TabIndex = 303
        Me.Label3.Tag = "<LS:755#>"
        Me.Label3.Text = "Druh účtu :"
        '
        'OptZaverkovy
        '
        Me.OptZaverkovy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptZaverkovy.Location = New System.Drawing.Point(6, 94)
        Me.OptZaverkovy.Name = "OptZaverkovy"
        Me.OptZaverkovy.Size = New System.Drawing.Size(126, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptZaverkovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptZaverkovy.TabIndex = 290
        Me.OptZaverkovy.Tag = "<LS:745#>"
        Me.OptZaverkovy.Text = "Závěrkový účet"
        '
        'OptVysledovkovy
        '
        Me.OptVysledovkovy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptVysledovkovy.Location = New System.Drawing.Point(6, 50)
        Me.OptVysledovkovy.Name = "OptVysledovkovy"
        Me.OptVysledovkovy.Size = New System.Drawing.Size(126, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptVysledovkovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptVysledovkovy.TabIndex = 289
        Me.OptVysledovkovy.Tag = "<LS:744#>"
        Me.OptVysledovkovy.Text = "Výsledovkový účet"
        '
        'OptRozvahovy
        '
        Me.OptRozvahovy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptRozvahovy.Location = New System.Drawing.Point(6, 6)
        Me.OptRozvahovy.Name = "OptRozvahovy"
        Me.OptRozvahovy.Size = New System.Drawing.Size(126, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptRozvahovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptRozvahovy.TabIndex = 288
        Me.OptRozvahovy.Tag = "<LS:743#>"
        Me.OptRozvahovy.Text = "Rozvahový účet"
        '
        'OptPodrozvahovy
        '
        Me.OptPodrozvahovy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptPodrozvahovy.Location = New System.Drawing.Point(6, 138)
        Me.OptPodrozvahovy.Name = "OptPodrozvahovy"
        Me.OptPodrozvahovy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptPodrozvahovy.Size = New System.Drawing.Size(126, 20)
        Me.InboxControlStyler1.SetStyleSettings(Me.OptPodrozvahovy, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.OptPodrozvahovy.TabIndex = 291
        Me.OptPodrozvahovy.Tag = "<LS:746#>"
        Me.OptPodrozvahovy.Text = "Podrozvahový účet"
        '
        'Label4
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance5
        Me.Label4.Location = New System.Drawing.Point(134, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 20)
        Me.Label4.TabIndex = 304
        Me.Label4.Tag = "<LS:756#>"
        Me.Label4.Text = "Druh účtu :"
        '
        'ChkOpravkovy
        '
        Me.ChkOpravkovy.Location = New System.Drawing.Point(8, 200)
        Me.ChkOpravkovy.Name = "ChkOpravkovy"
        Me.ChkOpravkovy.Size = New System.Drawing.Size(130, 22)
        Me.ChkOpravkovy.TabIndex = 300
        Me.ChkOpravkovy.Tag = "<LS:747#>"
        Me.ChkOpravkovy.Text = "Oprávkový"
        '
        'ChkVnitropodnikovy
        '
        Me.ChkVnitropodnikovy.Location = New System.Drawing.Point(146, 200)
        Me.ChkVnitropodnikovy.Name = "ChkVnitropodnikovy"
        Me.ChkVnitropodnikovy.Size = New System.Drawing.Size(130, 22)
        Me.ChkVnitropodnikovy.TabIndex = 301
        Me.ChkVnitropodnikovy.Tag = "<LS:748#>"
        Me.ChkVnitropodnikovy.Text = "Vnitropodnikový"
        '
        'ChkTechnicky
        '
        Me.ChkTechnicky.Location = New System.Drawing.Point(282, 200)
        Me.ChkTechnicky.Name = "ChkTechnicky"
        Me.ChkTechnicky.Size = New System.Drawing.Size(126, 22)
        Me.ChkTechnicky.TabIndex = 302
        Me.ChkTechnicky.Tag = "<LS:749#>"
        Me.ChkTechnicky.Text = "Technický"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(480, 449)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:754#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(394, 449)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:753#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Location = New System.Drawing.Point(8, 6)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl2.Size = New System.Drawing.Size(554, 124)
        Me.UltraTabControl2.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.UltraTabControl2.TabIndex = 307
        UltraTab1.TabPage = Me.UltraTabPageControl4
        UltraTab1.Tag = "<LS:737#>"
        UltraTab1.Text = "Účet účtové osnovy"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl2.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(552, 103)
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl3.Location = New System.Drawing.Point(8, 136)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl3.Size = New System.Drawing.Size(554, 306)
        Me.UltraTabControl3.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.UltraTabControl3.TabIndex = 309
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "<LS:738#>"
        UltraTab2.Text = "Typ účtu"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        Me.UltraTabControl3.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(552, 285)
        '
        'ChkInventarizace
        '
        Me.ChkInventarizace.Location = New System.Drawing.Point(8, 452)
        Me.ChkInventarizace.Name = "ChkInventarizace"
        Me.ChkInventarizace.Size = New System.Drawing.Size(221, 22)
        Me.ChkInventarizace.TabIndex = 310
        Me.ChkInventarizace.Tag = "<LS:752#>"
        Me.ChkInventarizace.Text = "Nabízet k inventarizaci"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        '
        'FrmUcet_Fill_Panel
        '
        Me.FrmUcet_Fill_Panel.Controls.Add(Me.ChkInventarizace)
        Me.FrmUcet_Fill_Panel.Controls.Add(Me.UltraTabControl3)
        Me.FrmUcet_Fill_Panel.Controls.Add(Me.UltraTabControl2)
        Me.FrmUcet_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.FrmUcet_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.FrmUcet_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmUcet_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmUcet_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.FrmUcet_Fill_Panel.Name = "FrmUcet_Fill_Panel"
        Me.FrmUcet_Fill_Panel.Size = New System.Drawing.Size(568, 483)
        Me.FrmUcet_Fill_Panel.TabIndex = 0
        '
        '_FrmUcet_Toolbars_Dock_Area_Left
        '
        Me._FrmUcet_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmUcet_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmUcet_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._FrmUcet_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmUcet_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._FrmUcet_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._FrmUcet_Toolbars_Dock_Area_Left.Name = "_FrmUcet_Toolbars_Dock_Area_Left"
        Me._FrmUcet_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 483)
        Me._FrmUcet_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmUcet_Toolbars_Dock_Area_Right
        '
        Me._FrmUcet_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmUcet_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmUcet_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._FrmUcet_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmUcet_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._FrmUcet_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(572, 24)
        Me._FrmUcet_Toolbars_Dock_Area_Right.Name = "_FrmUcet_Toolbars_Dock_Area_Right"
        Me._FrmUcet_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 483)
        Me._FrmUcet_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmUcet_Toolbars_Dock_Area_Top
        '
        Me._FrmUcet_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmUcet_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmUcet_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._FrmUcet_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmUcet_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._FrmUcet_Toolbars_Dock_Area_Top.Name = "_FrmUcet_Toolbars_Dock_Area_Top"
        Me._FrmUcet_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(576, 24)
        Me._FrmUcet_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_FrmUcet_Toolbars_Dock_Area_Bottom
        '
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 507)
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.Name = "_FrmUcet_Toolbars_Dock_Area_Bottom"
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(576, 4)
        Me._FrmUcet_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'FrmUcet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(576, 511)
        Me.Controls.Add(Me.FrmUcet_Fill_Panel)
        Me.Controls.Add(Me._FrmUcet_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._FrmUcet_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._FrmUcet_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._FrmUcet_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmUcet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings("", Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Účetní předkontace"
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUcet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.CboRozvaha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboVysledovka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl3.ResumeLayout(False)
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmUcet_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmUcet_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmUcet_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmUcet_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmUcet_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmUcet_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtUcet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtUcet2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents OptRozvahovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptVysledovkovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptZaverkovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptPodrozvahovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptTypAktivni As System.Windows.Forms.RadioButton
    Friend WithEvents OptTypPasivni As System.Windows.Forms.RadioButton
    Friend WithEvents OptTypVynosovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptTypNakladovy As System.Windows.Forms.RadioButton
    Friend WithEvents OptTyp_Zaverkovy_DL As System.Windows.Forms.RadioButton
    Friend WithEvents OptTyp_Zaverkovy_MD As System.Windows.Forms.RadioButton
    Friend WithEvents OptTyp_Podrozvahovy_DL As System.Windows.Forms.RadioButton
    Friend WithEvents OptTyp_Podrozvahovy_MD As System.Windows.Forms.RadioButton
    Friend WithEvents ChkOpravkovy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkVnitropodnikovy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkTechnicky As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents OptPodTyp_SledovatSaldo As System.Windows.Forms.RadioButton
    Friend WithEvents OptPodTyp_NeOvlivnujeDP As System.Windows.Forms.RadioButton
    Friend WithEvents OptPodTyp_NeSledovatSaldo As System.Windows.Forms.RadioButton
    Friend WithEvents OptPodTyp_OvlivnujeDP As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboVysledovka As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboRozvaha As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
