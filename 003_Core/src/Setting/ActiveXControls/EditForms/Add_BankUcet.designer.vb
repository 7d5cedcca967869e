Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_BankUcet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents optPrintIBAN As System.Windows.Forms.RadioButton
    Friend WithEvents optPrintUcet As System.Windows.Forms.RadioButton
    Friend WithEvents CisloUctuSystem As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TxtKodBanky As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtIBAN As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtSwift As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtUcet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Txt_Predcisli As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtBankaAdresa As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblMena As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Castka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents DT_Pocatek As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboBanka As Infragistics.Win.UltraWinEditors.UltraComboEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_BankUcet))
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.optPrintIBAN = New System.Windows.Forms.RadioButton
        Me.CisloUctuSystem = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.optPrintUcet = New System.Windows.Forms.RadioButton
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.cboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboBanka = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel
        Me.CboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.TxtIBAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtSwift = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtKodBanky = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtUcet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Txt_Predcisli = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label11 = New Infragistics.Win.Misc.UltraLabel
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtBankaAdresa = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.nm_Castka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.LblMena = New Infragistics.Win.Misc.UltraLabel
        Me.DT_Pocatek = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkHlavni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.optNeplatnyUcet = New System.Windows.Forms.RadioButton
        Me.optPlatnyUcet = New System.Windows.Forms.RadioButton
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.Add_BankUcet_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me._Add_BankUcet_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_BankUcet_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_BankUcet_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTextEditor2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor5 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTextEditor6 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTextEditor7 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.UltraCheckEditor1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTextEditor8 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraCalendarCombo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.CisloUctuSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboBanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtIBAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSwift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKodBanky, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Predcisli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBankaAdresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Castka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Pocatek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_BankUcet_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTextEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalendarCombo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optPrintIBAN
        '
        Me.optPrintIBAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optPrintIBAN.ForeColor = System.Drawing.Color.Black
        Me.optPrintIBAN.Location = New System.Drawing.Point(3, 27)
        Me.optPrintIBAN.Name = "optPrintIBAN"
        Me.optPrintIBAN.Size = New System.Drawing.Size(156, 20)
        Me.optPrintIBAN.TabIndex = 287
        Me.optPrintIBAN.Tag = "<LS:1043#>"
        Me.optPrintIBAN.Text = "Tisknout IBAN"
        '
        'CisloUctuSystem
        '
        Me.CisloUctuSystem.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CisloUctuSystem.Location = New System.Drawing.Point(135, 205)
        Me.CisloUctuSystem.Name = "CisloUctuSystem"
        Me.CisloUctuSystem.Size = New System.Drawing.Size(333, 19)
        Me.CisloUctuSystem.TabIndex = 272
        '
        'optPrintUcet
        '
        Me.optPrintUcet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optPrintUcet.ForeColor = System.Drawing.Color.Black
        Me.optPrintUcet.Location = New System.Drawing.Point(3, 3)
        Me.optPrintUcet.Name = "optPrintUcet"
        Me.optPrintUcet.Size = New System.Drawing.Size(156, 20)
        Me.optPrintUcet.TabIndex = 286
        Me.optPrintUcet.Tag = "<LS:1041#>"
        Me.optPrintUcet.Text = "Tisknout číslo účtu"
        '
        'UltraLabel13
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance1
        Me.UltraLabel13.Location = New System.Drawing.Point(13, 205)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel13.TabIndex = 271
        Me.UltraLabel13.Tag = "<LS:1037#>"
        Me.UltraLabel13.Text = "Systémové číslo účtu :"
        '
        'UltraTextEditor1
        '
        Me.UltraTextEditor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor1.Location = New System.Drawing.Point(135, 162)
        Me.UltraTextEditor1.Multiline = True
        Me.UltraTextEditor1.Name = "UltraTextEditor1"
        Me.UltraTextEditor1.Size = New System.Drawing.Size(333, 41)
        Me.UltraTextEditor1.TabIndex = 261
        '
        'UltraLabel12
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel12.Appearance = Appearance9
        Me.UltraLabel12.Location = New System.Drawing.Point(13, 165)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel12.TabIndex = 270
        Me.UltraLabel12.Tag = "<LS:1036#>"
        Me.UltraLabel12.Text = "Popis :"
        '
        'cboStredisko
        '
        Me.cboStredisko.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.cboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboStredisko.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.cboStredisko.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboStredisko.Location = New System.Drawing.Point(135, 13)
        Me.cboStredisko.MaxDropDownItems = 20
        Me.cboStredisko.Name = "cboStredisko"
        Me.cboStredisko.Size = New System.Drawing.Size(333, 19)
        Me.cboStredisko.TabIndex = 269
        '
        'Label7
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance2
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 18)
        Me.Label7.TabIndex = 268
        Me.Label7.Tag = "<LS:1033#>"
        Me.Label7.Text = "Název banky :"
        '
        'Label1
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance10
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 18)
        Me.Label1.TabIndex = 266
        Me.Label1.Tag = "<LS:1032#>"
        Me.Label1.Text = "Výběr banky :"
        '
        'CboBanka
        '
        Me.CboBanka.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.CboBanka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboBanka.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CboBanka.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboBanka.Location = New System.Drawing.Point(135, 56)
        Me.CboBanka.MaxDropDownItems = 20
        Me.CboBanka.Name = "CboBanka"
        Me.CboBanka.Size = New System.Drawing.Size(333, 19)
        Me.CboBanka.TabIndex = 267
        '
        'Label10
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance14
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(13, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 18)
        Me.Label10.TabIndex = 66
        Me.Label10.Tag = "<LS:1030#>"
        Me.Label10.Text = "Středisko :"
        '
        'CboMena
        '
        Me.CboMena.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.CboMena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboMena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.CboMena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboMena.Location = New System.Drawing.Point(391, 34)
        Me.CboMena.MaxDropDownItems = 20
        Me.CboMena.Name = "CboMena"
        Me.CboMena.Size = New System.Drawing.Size(77, 19)
        Me.CboMena.TabIndex = 258
        '
        'TxtIBAN
        '
        Me.TxtIBAN.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtIBAN.Location = New System.Drawing.Point(135, 141)
        Me.TxtIBAN.Name = "TxtIBAN"
        Me.TxtIBAN.Size = New System.Drawing.Size(333, 19)
        Me.TxtIBAN.TabIndex = 264
        '
        'Label6
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance11
        Me.Label6.Location = New System.Drawing.Point(13, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 18)
        Me.Label6.TabIndex = 263
        Me.Label6.Tag = "<LS:1035#>"
        Me.Label6.Text = "IBAN :"
        '
        'TxtSwift
        '
        Me.TxtSwift.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtSwift.Location = New System.Drawing.Point(135, 121)
        Me.TxtSwift.Name = "TxtSwift"
        Me.TxtSwift.Size = New System.Drawing.Size(333, 19)
        Me.TxtSwift.TabIndex = 262
        '
        'TxtKodBanky
        '
        Me.TxtKodBanky.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtKodBanky.Location = New System.Drawing.Point(333, 35)
        Me.TxtKodBanky.Name = "TxtKodBanky"
        Me.TxtKodBanky.Size = New System.Drawing.Size(52, 19)
        Me.TxtKodBanky.TabIndex = 260
        '
        'TxtUcet
        '
        Me.TxtUcet.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtUcet.Location = New System.Drawing.Point(195, 35)
        Me.TxtUcet.Name = "TxtUcet"
        Me.TxtUcet.Size = New System.Drawing.Size(120, 19)
        Me.TxtUcet.TabIndex = 259
        '
        'Txt_Predcisli
        '
        Me.Txt_Predcisli.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Txt_Predcisli.Location = New System.Drawing.Point(135, 35)
        Me.Txt_Predcisli.Name = "Txt_Predcisli"
        Me.Txt_Predcisli.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Predcisli.TabIndex = 258
        '
        'Label11
        '
        Appearance12.TextHAlignAsString = "Center"
        Me.Label11.Appearance = Appearance12
        Me.Label11.Location = New System.Drawing.Point(185, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 18)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "-"
        '
        'Label9
        '
        Appearance23.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance23
        Me.Label9.Location = New System.Drawing.Point(13, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 18)
        Me.Label9.TabIndex = 64
        Me.Label9.Tag = "<LS:1034#>"
        Me.Label9.Text = "Swift No. :"
        '
        'Label5
        '
        Appearance24.TextHAlignAsString = "Center"
        Me.Label5.Appearance = Appearance24
        Me.Label5.Location = New System.Drawing.Point(319, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 18)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "/"
        '
        'Label4
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance3
        Me.Label4.Location = New System.Drawing.Point(13, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 18)
        Me.Label4.TabIndex = 55
        Me.Label4.Tag = "<LS:1031#>"
        Me.Label4.Text = "Číslo účtu :"
        '
        'TxtBankaAdresa
        '
        Me.TxtBankaAdresa.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtBankaAdresa.Location = New System.Drawing.Point(135, 76)
        Me.TxtBankaAdresa.Multiline = True
        Me.TxtBankaAdresa.Name = "TxtBankaAdresa"
        Me.TxtBankaAdresa.Size = New System.Drawing.Size(333, 43)
        Me.TxtBankaAdresa.TabIndex = 148
        '
        'nm_Castka
        '
        Me.nm_Castka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nm_Castka.Location = New System.Drawing.Point(135, 227)
        Me.nm_Castka.Name = "nm_Castka"
        Me.nm_Castka.Size = New System.Drawing.Size(98, 19)
        Me.nm_Castka.TabIndex = 133
        Me.nm_Castka.Text = "00,00"
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(284, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 130
        Me.Label3.Tag = "<LS:1039#>"
        Me.Label3.Text = "k datu :"
        '
        'LblMena
        '
        Appearance16.TextHAlignAsString = "Left"
        Me.LblMena.Appearance = Appearance16
        Me.LblMena.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMena.Location = New System.Drawing.Point(238, 229)
        Me.LblMena.Name = "LblMena"
        Me.LblMena.Size = New System.Drawing.Size(30, 20)
        Me.LblMena.TabIndex = 134
        Me.LblMena.Text = "---"
        '
        'DT_Pocatek
        '
        Me.DT_Pocatek.BackColor = System.Drawing.SystemColors.Window
        Me.DT_Pocatek.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DT_Pocatek.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.DT_Pocatek.DateButtons.Add(DateButton1)
        Me.DT_Pocatek.Location = New System.Drawing.Point(365, 227)
        Me.DT_Pocatek.Name = "DT_Pocatek"
        Me.DT_Pocatek.NonAutoSizeHeight = 23
        Me.DT_Pocatek.Size = New System.Drawing.Size(102, 21)
        Me.DT_Pocatek.TabIndex = 132
        Me.DT_Pocatek.Value = resources.GetObject("DT_Pocatek.Value")
        '
        'Label2
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance17
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 20)
        Me.Label2.TabIndex = 131
        Me.Label2.Tag = "<LS:1038#>"
        Me.Label2.Text = "Počáteční stav :"
        '
        'chkHlavni
        '
        Me.chkHlavni.Location = New System.Drawing.Point(135, 311)
        Me.chkHlavni.Name = "chkHlavni"
        Me.chkHlavni.Size = New System.Drawing.Size(340, 20)
        Me.chkHlavni.TabIndex = 286
        Me.chkHlavni.Tag = "<LS:1044#>"
        Me.chkHlavni.Text = "Hlavní účet (použít pro tisk)"
        '
        'optNeplatnyUcet
        '
        Me.optNeplatnyUcet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optNeplatnyUcet.ForeColor = System.Drawing.Color.Black
        Me.optNeplatnyUcet.Location = New System.Drawing.Point(3, 27)
        Me.optNeplatnyUcet.Name = "optNeplatnyUcet"
        Me.optNeplatnyUcet.Size = New System.Drawing.Size(100, 20)
        Me.optNeplatnyUcet.TabIndex = 285
        Me.optNeplatnyUcet.Tag = "<LS:1042#>"
        Me.optNeplatnyUcet.Text = "Neplatný účet"
        '
        'optPlatnyUcet
        '
        Me.optPlatnyUcet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.optPlatnyUcet.Checked = True
        Me.optPlatnyUcet.ForeColor = System.Drawing.Color.Black
        Me.optPlatnyUcet.Location = New System.Drawing.Point(3, 4)
        Me.optPlatnyUcet.Name = "optPlatnyUcet"
        Me.optPlatnyUcet.Size = New System.Drawing.Size(110, 17)
        Me.optPlatnyUcet.TabIndex = 284
        Me.optPlatnyUcet.TabStop = True
        Me.optPlatnyUcet.Tag = "<LS:1040#>"
        Me.optPlatnyUcet.Text = "Platný účet"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.TxtPoznamka)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(392, 267)
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.TxtPoznamka.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtPoznamka.Location = New System.Drawing.Point(0, 0)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(392, 267)
        Me.TxtPoznamka.TabIndex = 261
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(392, 347)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.ShowOutline = False
        Me.BtnCancel.Size = New System.Drawing.Size(82, 28)
        Me.BtnCancel.TabIndex = 280
        Me.BtnCancel.Tag = "<LS:1046#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(306, 347)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 279
        Me.BtnOK.Tag = "<LS:1045#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        '
        'Add_BankUcet_Fill_Panel
        '
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.chkHlavni)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Panel2)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.nm_Castka)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.LblMena)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Panel1)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.DT_Pocatek)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.CisloUctuSystem)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.UltraLabel13)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.BtnCancel)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.UltraTextEditor1)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.UltraLabel12)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.cboStredisko)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label10)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label7)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.TxtBankaAdresa)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.CboBanka)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label5)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label9)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.CboMena)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label11)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.TxtIBAN)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Txt_Predcisli)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.Label6)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.TxtUcet)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.TxtSwift)
        Me.Add_BankUcet_Fill_Panel.Controls.Add(Me.TxtKodBanky)
        Me.Add_BankUcet_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_BankUcet_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_BankUcet_Fill_Panel.Location = New System.Drawing.Point(4, 24)
        Me.Add_BankUcet_Fill_Panel.Name = "Add_BankUcet_Fill_Panel"
        Me.Add_BankUcet_Fill_Panel.Size = New System.Drawing.Size(484, 383)
        Me.Add_BankUcet_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optPrintUcet)
        Me.Panel2.Controls.Add(Me.optPrintIBAN)
        Me.Panel2.Location = New System.Drawing.Point(308, 254)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(160, 50)
        Me.Panel2.TabIndex = 288
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optPlatnyUcet)
        Me.Panel1.Controls.Add(Me.optNeplatnyUcet)
        Me.Panel1.Location = New System.Drawing.Point(135, 255)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(167, 50)
        Me.Panel1.TabIndex = 284
        '
        '_Add_BankUcet_Toolbars_Dock_Area_Left
        '
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.Name = "_Add_BankUcet_Toolbars_Dock_Area_Left"
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 383)
        Me._Add_BankUcet_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_BankUcet_Toolbars_Dock_Area_Right
        '
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(488, 24)
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.Name = "_Add_BankUcet_Toolbars_Dock_Area_Right"
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 383)
        Me._Add_BankUcet_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_BankUcet_Toolbars_Dock_Area_Top
        '
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.Name = "_Add_BankUcet_Toolbars_Dock_Area_Top"
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(492, 24)
        Me._Add_BankUcet_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Add_BankUcet_Toolbars_Dock_Area_Bottom
        '
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 407)
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.Name = "_Add_BankUcet_Toolbars_Dock_Area_Bottom"
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(492, 4)
        Me._Add_BankUcet_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraComboEditor1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraComboEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor4)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor6)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor7)
        Me.UltraTabPageControl3.Controls.Add(Me.RadioButton1)
        Me.UltraTabPageControl3.Controls.Add(Me.RadioButton2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraCheckEditor1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraCheckEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor8)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraCalendarCombo1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(392, 267)
        '
        'UltraLabel1
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel1.Location = New System.Drawing.Point(10, 70)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel1.TabIndex = 268
        Me.UltraLabel1.Text = "Název banky :"
        '
        'UltraLabel2
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel2.Location = New System.Drawing.Point(10, 48)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel2.TabIndex = 266
        Me.UltraLabel2.Text = "Výběr banky :"
        '
        'UltraComboEditor1
        '
        Me.UltraComboEditor1.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.UltraComboEditor1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor1.Location = New System.Drawing.Point(132, 48)
        Me.UltraComboEditor1.MaxDropDownItems = 20
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(250, 19)
        Me.UltraComboEditor1.TabIndex = 267
        '
        'UltraLabel3
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance7
        Me.UltraLabel3.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel3.Location = New System.Drawing.Point(10, 6)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel3.TabIndex = 66
        Me.UltraLabel3.Text = "Měna účtu :"
        '
        'UltraComboEditor2
        '
        Me.UltraComboEditor2.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.UltraComboEditor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraComboEditor2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor2.Location = New System.Drawing.Point(132, 6)
        Me.UltraComboEditor2.MaxDropDownItems = 20
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(250, 19)
        Me.UltraComboEditor2.TabIndex = 258
        '
        'UltraTextEditor2
        '
        Me.UltraTextEditor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor2.Location = New System.Drawing.Point(132, 158)
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.Size = New System.Drawing.Size(250, 19)
        Me.UltraTextEditor2.TabIndex = 264
        '
        'UltraLabel4
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.Location = New System.Drawing.Point(10, 158)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel4.TabIndex = 263
        Me.UltraLabel4.Text = "IBAN :"
        '
        'UltraTextEditor3
        '
        Me.UltraTextEditor3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor3.Location = New System.Drawing.Point(132, 138)
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.Size = New System.Drawing.Size(250, 19)
        Me.UltraTextEditor3.TabIndex = 262
        '
        'UltraTextEditor4
        '
        Me.UltraTextEditor4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor4.Location = New System.Drawing.Point(330, 26)
        Me.UltraTextEditor4.Name = "UltraTextEditor4"
        Me.UltraTextEditor4.Size = New System.Drawing.Size(52, 19)
        Me.UltraTextEditor4.TabIndex = 260
        '
        'UltraTextEditor5
        '
        Me.UltraTextEditor5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor5.Location = New System.Drawing.Point(192, 26)
        Me.UltraTextEditor5.Name = "UltraTextEditor5"
        Me.UltraTextEditor5.Size = New System.Drawing.Size(120, 19)
        Me.UltraTextEditor5.TabIndex = 259
        '
        'UltraTextEditor6
        '
        Me.UltraTextEditor6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor6.Location = New System.Drawing.Point(132, 26)
        Me.UltraTextEditor6.Name = "UltraTextEditor6"
        Me.UltraTextEditor6.Size = New System.Drawing.Size(50, 19)
        Me.UltraTextEditor6.TabIndex = 258
        '
        'UltraLabel5
        '
        Appearance18.TextHAlignAsString = "Center"
        Me.UltraLabel5.Appearance = Appearance18
        Me.UltraLabel5.Location = New System.Drawing.Point(182, 26)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(10, 18)
        Me.UltraLabel5.TabIndex = 70
        Me.UltraLabel5.Text = "-"
        '
        'UltraLabel6
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance19
        Me.UltraLabel6.Location = New System.Drawing.Point(10, 138)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel6.TabIndex = 64
        Me.UltraLabel6.Text = "Swift No. :"
        '
        'UltraLabel7
        '
        Appearance20.TextHAlignAsString = "Center"
        Me.UltraLabel7.Appearance = Appearance20
        Me.UltraLabel7.Location = New System.Drawing.Point(316, 26)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(8, 18)
        Me.UltraLabel7.TabIndex = 62
        Me.UltraLabel7.Text = "/"
        '
        'UltraLabel8
        '
        Appearance21.TextHAlignAsString = "Right"
        Me.UltraLabel8.Appearance = Appearance21
        Me.UltraLabel8.Location = New System.Drawing.Point(10, 26)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(120, 18)
        Me.UltraLabel8.TabIndex = 55
        Me.UltraLabel8.Text = "Číslo účtu :"
        '
        'UltraTextEditor7
        '
        Me.UltraTextEditor7.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraTextEditor7.Location = New System.Drawing.Point(132, 68)
        Me.UltraTextEditor7.Multiline = True
        Me.UltraTextEditor7.Name = "UltraTextEditor7"
        Me.UltraTextEditor7.Size = New System.Drawing.Size(250, 68)
        Me.UltraTextEditor7.TabIndex = 148
        '
        'RadioButton1
        '
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(282, 180)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(100, 16)
        Me.RadioButton1.TabIndex = 19
        Me.RadioButton1.Text = "Zahraniční účet"
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(132, 180)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(110, 14)
        Me.RadioButton2.TabIndex = 18
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Tuzemský účet"
        '
        'UltraCheckEditor1
        '
        Me.UltraCheckEditor1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.UltraCheckEditor1.Location = New System.Drawing.Point(132, 220)
        Me.UltraCheckEditor1.Name = "UltraCheckEditor1"
        Me.UltraCheckEditor1.Size = New System.Drawing.Size(250, 16)
        Me.UltraCheckEditor1.TabIndex = 14
        Me.UltraCheckEditor1.Text = "Ověřený bankovní účet"
        '
        'UltraCheckEditor2
        '
        Me.UltraCheckEditor2.Location = New System.Drawing.Point(132, 200)
        Me.UltraCheckEditor2.Name = "UltraCheckEditor2"
        Me.UltraCheckEditor2.Size = New System.Drawing.Size(250, 18)
        Me.UltraCheckEditor2.TabIndex = 13
        Me.UltraCheckEditor2.Text = "Hlavní bankovní účet"
        '
        'UltraTextEditor8
        '
        Me.UltraTextEditor8.Location = New System.Drawing.Point(128, 240)
        Me.UltraTextEditor8.Name = "UltraTextEditor8"
        Me.UltraTextEditor8.Size = New System.Drawing.Size(76, 21)
        Me.UltraTextEditor8.TabIndex = 133
        Me.UltraTextEditor8.Text = "00,00"
        '
        'UltraLabel9
        '
        Appearance22.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance22
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(10, 240)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(116, 20)
        Me.UltraLabel9.TabIndex = 131
        Me.UltraLabel9.Text = "Počáteční stav :"
        '
        'UltraCalendarCombo1
        '
        Me.UltraCalendarCombo1.BackColor = System.Drawing.SystemColors.Window
        Me.UltraCalendarCombo1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCalendarCombo1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.UltraCalendarCombo1.DateButtons.Add(DateButton2)
        Me.UltraCalendarCombo1.Location = New System.Drawing.Point(282, 240)
        Me.UltraCalendarCombo1.Name = "UltraCalendarCombo1"
        Me.UltraCalendarCombo1.NonAutoSizeHeight = 23
        Me.UltraCalendarCombo1.Size = New System.Drawing.Size(102, 21)
        Me.UltraCalendarCombo1.TabIndex = 132
        Me.UltraCalendarCombo1.Value = resources.GetObject("UltraCalendarCombo1.Value")
        '
        'UltraLabel10
        '
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraLabel10.Appearance = Appearance25
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(206, 240)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(30, 20)
        Me.UltraLabel10.TabIndex = 134
        Me.UltraLabel10.Text = "---"
        '
        'UltraLabel11
        '
        Appearance26.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance26
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(236, 240)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(44, 20)
        Me.UltraLabel11.TabIndex = 130
        Me.UltraLabel11.Text = "k datu :"
        '
        'Add_BankUcet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(492, 411)
        Me.Controls.Add(Me.Add_BankUcet_Fill_Panel)
        Me.Controls.Add(Me._Add_BankUcet_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Add_BankUcet_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Add_BankUcet_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Add_BankUcet_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_BankUcet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bankovní účet"
        CType(Me.CisloUctuSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboBanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtIBAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSwift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKodBanky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_Predcisli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBankaAdresa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Castka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Pocatek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_BankUcet_Fill_Panel.ResumeLayout(False)
        Me.Add_BankUcet_Fill_Panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalendarCombo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents Add_BankUcet_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Add_BankUcet_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_BankUcet_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_BankUcet_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Add_BankUcet_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraTextEditor2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor5 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTextEditor6 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTextEditor7 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents UltraCheckEditor1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTextEditor8 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraCalendarCombo1 As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents optNeplatnyUcet As System.Windows.Forms.RadioButton
    Friend WithEvents optPlatnyUcet As System.Windows.Forms.RadioButton
    Friend WithEvents chkHlavni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
End Class
End Namespace
