<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Uhrada
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Add_Uhrada_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents InfoLabel1 As Core.InfoLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblMena1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmCastkaUhrady As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmCastka As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmKurz As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblUzivatel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVarSym As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCislo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblCastka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblDatumUhrady As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DT_Uhrada As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents CboFormaUhrady As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents LblTypPlatby As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnVazba As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AX_Doklad1 As AX_Doklad
    Friend WithEvents Label14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnDenikDokladu As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnPredkontace As Infragistics.Win.Misc.UltraButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Edit")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Uhrada))
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.nmKurz = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmCastka = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.nmCastkaUhrady = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LblMena1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label14 = New Infragistics.Win.Misc.UltraLabel()
        Me.AX_Doklad1 = New Core.AX_Doklad()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboFormaUhrady = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblUzivatel = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.DT_Uhrada = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnVazba = New Infragistics.Win.Misc.UltraButton()
        Me.LblDatumUhrady = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblCastka = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblCislo = New Infragistics.Win.Misc.UltraLabel()
        Me.LblTypPlatby = New Infragistics.Win.Misc.UltraLabel()
        Me.LblVarSym = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnDenikDokladu = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPredkontace = New Infragistics.Win.Misc.UltraButton()
        Me.Add_Uhrada_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.InfoLabel1 = New Core.InfoLabel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.nmKurz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCastka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmCastkaUhrady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboFormaUhrady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_Uhrada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_Uhrada_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'nmKurz
        '
        Me.nmKurz.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance1.Image = Global.Core.My.Resources.Resources.Edit
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance1
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        EditorButton1.Key = "Edit"
        EditorButton1.Width = 20
        Me.nmKurz.ButtonsRight.Add(EditorButton1)
        Me.nmKurz.FormatString = "#0.000000"
        Me.nmKurz.Location = New System.Drawing.Point(164, 125)
        Me.nmKurz.MaskInput = "nnn.nnnnnn"
        Me.nmKurz.Name = "nmKurz"
        Me.nmKurz.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmKurz.ReadOnly = True
        Me.nmKurz.Size = New System.Drawing.Size(112, 19)
        Me.nmKurz.TabIndex = 5
        Me.nmKurz.TabStop = False
        '
        'nmCastka
        '
        Me.nmCastka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCastka.FormatString = "# ### ##0.00"
        Me.nmCastka.Location = New System.Drawing.Point(164, 147)
        Me.nmCastka.MaskInput = "-nnnnnnnn.nn"
        Me.nmCastka.Name = "nmCastka"
        Me.nmCastka.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmCastka.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCastka.ReadOnly = True
        Me.nmCastka.Size = New System.Drawing.Size(112, 19)
        Me.nmCastka.TabIndex = 6
        Me.nmCastka.TabStop = False
        '
        'nmCastkaUhrady
        '
        Me.nmCastkaUhrady.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmCastkaUhrady.FormatString = "# ### ##0.00"
        Me.nmCastkaUhrady.Location = New System.Drawing.Point(164, 103)
        Me.nmCastkaUhrady.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.nmCastkaUhrady.MaskInput = "-nnnnnnnn.nn"
        Me.nmCastkaUhrady.Name = "nmCastkaUhrady"
        Me.nmCastkaUhrady.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nmCastkaUhrady.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCastkaUhrady.Size = New System.Drawing.Size(112, 19)
        Me.nmCastkaUhrady.TabIndex = 3
        '
        'LblMena1
        '
        Appearance8.TextHAlignAsString = "Left"
        Me.LblMena1.Appearance = Appearance8
        Me.LblMena1.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblMena1.ForeColor = System.Drawing.Color.Black
        Me.LblMena1.Location = New System.Drawing.Point(278, 147)
        Me.LblMena1.Name = "LblMena1"
        Me.LblMena1.Size = New System.Drawing.Size(60, 18)
        Me.LblMena1.TabIndex = 369
        Me.LblMena1.Text = "CZK"
        '
        'Label10
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance9
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(12, 125)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 18)
        Me.Label10.TabIndex = 366
        Me.Label10.Tag = "<LS:64#>"
        Me.Label10.Text = "Kurz :"
        '
        'Label2
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance11
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 18)
        Me.Label2.TabIndex = 363
        Me.Label2.Tag = "<LS:63#>"
        Me.Label2.Text = "Uhrazená částka :"
        '
        'CboMena
        '
        Me.CboMena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboMena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CboMena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboMena.Location = New System.Drawing.Point(281, 103)
        Me.CboMena.Name = "CboMena"
        Me.CboMena.Size = New System.Drawing.Size(66, 19)
        Me.CboMena.TabIndex = 4
        '
        'Label14
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label14.Appearance = Appearance4
        Me.Label14.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(12, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 22)
        Me.Label14.TabIndex = 360
        Me.Label14.Tag = "<LS:62#>"
        Me.Label14.Text = "Doklad :"
        '
        'AX_Doklad1
        '
        Me.AX_Doklad1.BackColor_Label = System.Drawing.Color.White
        Me.AX_Doklad1.ForeColor_Label = System.Drawing.SystemColors.ControlText
        Me.AX_Doklad1.Format = Core.AX_Doklad.AXFormat.Typ_DruhZ_Cislo_Datum
        Me.AX_Doklad1.IDDoklad = -1
        Me.AX_Doklad1.IDKontakt = -1
        Me.AX_Doklad1.IsReadOnly = False
        Me.AX_Doklad1.Location = New System.Drawing.Point(164, 78)
        Me.AX_Doklad1.Name = "AX_Doklad1"
        Me.AX_Doklad1.Size = New System.Drawing.Size(431, 22)
        Me.AX_Doklad1.TabIndex = 359
        Me.AX_Doklad1.VeiwPrijateDoklady = True
        Me.AX_Doklad1.View_ClearButton = True
        Me.AX_Doklad1.View_EditButton = True
        Me.AX_Doklad1.View_GetButton = True
        Me.AX_Doklad1.ViewFactoring = True
        Me.AX_Doklad1.ViewInterniDoklady = True
        Me.AX_Doklad1.ViewStavUhrady = Core.Doklady.Enums.StavUhrady._NA
        Me.AX_Doklad1.ViewVydaneDoklady = True
        Me.AX_Doklad1.ViewZapocty = True
        '
        'Label4
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance2
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 18)
        Me.Label4.TabIndex = 290
        Me.Label4.Tag = "<LS:65#>"
        Me.Label4.Text = "Částka v měně dokladu :"
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 18)
        Me.Label3.TabIndex = 263
        Me.Label3.Tag = "<LS:59#>"
        Me.Label3.Text = "Úhradu zavedl :"
        '
        'CboFormaUhrady
        '
        Me.CboFormaUhrady.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboFormaUhrady.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.CboFormaUhrady.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboFormaUhrady.Location = New System.Drawing.Point(164, 56)
        Me.CboFormaUhrady.Name = "CboFormaUhrady"
        Me.CboFormaUhrady.Size = New System.Drawing.Size(431, 19)
        Me.CboFormaUhrady.TabIndex = 2
        '
        'LblUzivatel
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.LblUzivatel.Appearance = Appearance5
        Me.LblUzivatel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblUzivatel.Location = New System.Drawing.Point(164, 14)
        Me.LblUzivatel.Name = "LblUzivatel"
        Me.LblUzivatel.Size = New System.Drawing.Size(360, 18)
        Me.LblUzivatel.TabIndex = 0
        '
        'Label1
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance6
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 18)
        Me.Label1.TabIndex = 260
        Me.Label1.Tag = "<LS:61#>"
        Me.Label1.Text = "Způsob úhrady :"
        '
        'DT_Uhrada
        '
        Me.DT_Uhrada.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DT_Uhrada.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.DT_Uhrada.DateButtons.Add(DateButton1)
        Me.DT_Uhrada.Location = New System.Drawing.Point(164, 33)
        Me.DT_Uhrada.Name = "DT_Uhrada"
        Me.DT_Uhrada.NonAutoSizeHeight = 23
        Me.DT_Uhrada.Size = New System.Drawing.Size(102, 21)
        Me.DT_Uhrada.TabIndex = 1
        Me.DT_Uhrada.Value = New Date(2003, 10, 14, 0, 0, 0, 0)
        '
        'Label5
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance7
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.TabIndex = 291
        Me.Label5.Tag = "<LS:60#>"
        Me.Label5.Text = "Datum úhrady :"
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.AutoSize = False
        Me.TxtPoznamka.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.TxtPoznamka.Location = New System.Drawing.Point(164, 168)
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(431, 19)
        Me.TxtPoznamka.TabIndex = 7
        '
        'BtnVazba
        '
        Me.BtnVazba.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = Global.Core.My.Resources.Resources.Zastupce
        Me.BtnVazba.Appearance = Appearance10
        Me.BtnVazba.Location = New System.Drawing.Point(353, 103)
        Me.BtnVazba.Name = "BtnVazba"
        Me.BtnVazba.Size = New System.Drawing.Size(72, 26)
        Me.BtnVazba.TabIndex = 367
        Me.BtnVazba.TabStop = False
        Me.BtnVazba.Tag = "<LS:72#>"
        Me.BtnVazba.Text = "Vazba"
        '
        'LblDatumUhrady
        '
        Appearance13.TextHAlignAsString = "Left"
        Me.LblDatumUhrady.Appearance = Appearance13
        Me.LblDatumUhrady.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDatumUhrady.Location = New System.Drawing.Point(158, 80)
        Me.LblDatumUhrady.Name = "LblDatumUhrady"
        Me.LblDatumUhrady.Size = New System.Drawing.Size(260, 18)
        Me.LblDatumUhrady.TabIndex = 309
        Me.LblDatumUhrady.Visible = False
        '
        'Label6
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance14
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 18)
        Me.Label6.TabIndex = 294
        Me.Label6.Tag = "<LS:68#>"
        Me.Label6.Text = "Variabilní symbol :"
        '
        'LblCastka
        '
        Appearance15.TextHAlignAsString = "Left"
        Me.LblCastka.Appearance = Appearance15
        Me.LblCastka.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCastka.Location = New System.Drawing.Point(158, 60)
        Me.LblCastka.Name = "LblCastka"
        Me.LblCastka.Size = New System.Drawing.Size(260, 18)
        Me.LblCastka.TabIndex = 308
        '
        'Label7
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance16
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 18)
        Me.Label7.TabIndex = 295
        Me.Label7.Tag = "<LS:70#>"
        Me.Label7.Text = "Uhrazená částka :"
        '
        'LblCislo
        '
        Appearance17.TextHAlignAsString = "Left"
        Me.LblCislo.Appearance = Appearance17
        Me.LblCislo.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCislo.Location = New System.Drawing.Point(158, 40)
        Me.LblCislo.Name = "LblCislo"
        Me.LblCislo.Size = New System.Drawing.Size(260, 18)
        Me.LblCislo.TabIndex = 307
        '
        'LblTypPlatby
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.LblTypPlatby.Appearance = Appearance18
        Me.LblTypPlatby.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTypPlatby.ForeColor = System.Drawing.Color.Black
        Me.LblTypPlatby.Location = New System.Drawing.Point(6, 40)
        Me.LblTypPlatby.Name = "LblTypPlatby"
        Me.LblTypPlatby.Size = New System.Drawing.Size(146, 18)
        Me.LblTypPlatby.TabIndex = 301
        Me.LblTypPlatby.Tag = "<LS:69#>"
        Me.LblTypPlatby.Text = "Číslo platby :"
        '
        'LblVarSym
        '
        Appearance22.TextHAlignAsString = "Left"
        Me.LblVarSym.Appearance = Appearance22
        Me.LblVarSym.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVarSym.Location = New System.Drawing.Point(158, 20)
        Me.LblVarSym.Name = "LblVarSym"
        Me.LblVarSym.Size = New System.Drawing.Size(260, 18)
        Me.LblVarSym.TabIndex = 306
        '
        'Label8
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance24
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 18)
        Me.Label8.TabIndex = 299
        Me.Label8.Tag = "<LS:71#>"
        Me.Label8.Text = "Datum úhrady :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(533, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:76#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(455, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:75#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnDenikDokladu
        '
        Me.BtnDenikDokladu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Me.BtnDenikDokladu.Appearance = Appearance12
        Me.BtnDenikDokladu.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnDenikDokladu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnDenikDokladu.Location = New System.Drawing.Point(368, 9)
        Me.BtnDenikDokladu.Name = "BtnDenikDokladu"
        Me.BtnDenikDokladu.Size = New System.Drawing.Size(81, 25)
        Me.BtnDenikDokladu.TabIndex = 3
        Me.BtnDenikDokladu.TabStop = False
        Me.BtnDenikDokladu.Tag = "<LS:74#>"
        Me.BtnDenikDokladu.Text = "Účtování"
        '
        'BtnPredkontace
        '
        Me.BtnPredkontace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.BtnPredkontace.Appearance = Appearance20
        Me.BtnPredkontace.BackColorInternal = System.Drawing.SystemColors.Control
        Me.BtnPredkontace.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnPredkontace.Location = New System.Drawing.Point(265, 9)
        Me.BtnPredkontace.Name = "BtnPredkontace"
        Me.BtnPredkontace.Size = New System.Drawing.Size(97, 25)
        Me.BtnPredkontace.TabIndex = 2
        Me.BtnPredkontace.TabStop = False
        Me.BtnPredkontace.Tag = "<LS:73#>"
        Me.BtnPredkontace.Text = "Předkontace"
        '
        'Add_Uhrada_Fill_Panel
        '
        Me.Add_Uhrada_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.UltraGroupBox3)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.TxtPoznamka)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.nmKurz)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.nmCastka)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.nmCastkaUhrady)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.LblMena1)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label10)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.CboMena)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label14)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label5)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.AX_Doklad1)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.DT_Uhrada)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.Label4)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.LblUzivatel)
        Me.Add_Uhrada_Fill_Panel.Controls.Add(Me.CboFormaUhrady)
        Me.Add_Uhrada_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_Uhrada_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_Uhrada_Fill_Panel.Location = New System.Drawing.Point(0, 22)
        Me.Add_Uhrada_Fill_Panel.Name = "Add_Uhrada_Fill_Panel"
        Me.Add_Uhrada_Fill_Panel.Size = New System.Drawing.Size(617, 346)
        Me.Add_Uhrada_Fill_Panel.TabIndex = 1
        '
        'UltraGroupBox3
        '
        Appearance19.BackColor = System.Drawing.Color.Transparent
        Appearance19.BackColor2 = System.Drawing.Color.Transparent
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraGroupBox3.Appearance = Appearance19
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance25.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox3.ContentAreaAppearance = Appearance25
        Me.UltraGroupBox3.ContentPadding.Top = 3
        Me.UltraGroupBox3.Controls.Add(Me.BtnVazba)
        Me.UltraGroupBox3.Controls.Add(Me.Label6)
        Me.UltraGroupBox3.Controls.Add(Me.Label8)
        Me.UltraGroupBox3.Controls.Add(Me.LblDatumUhrady)
        Me.UltraGroupBox3.Controls.Add(Me.LblVarSym)
        Me.UltraGroupBox3.Controls.Add(Me.LblTypPlatby)
        Me.UltraGroupBox3.Controls.Add(Me.LblCastka)
        Me.UltraGroupBox3.Controls.Add(Me.LblCislo)
        Me.UltraGroupBox3.Controls.Add(Me.Label7)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(164, 193)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(431, 135)
        Me.UltraGroupBox3.TabIndex = 422
        Me.UltraGroupBox3.Tag = "<LS:67#>"
        Me.UltraGroupBox3.Text = "Informace o úhradě"
        Me.UltraGroupBox3.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        '
        'UltraLabel1
        '
        Appearance21.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance21
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.ForeColor = System.Drawing.Color.Black
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 171)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(149, 17)
        Me.UltraLabel1.TabIndex = 376
        Me.UltraLabel1.Tag = "<LS:66#>"
        Me.UltraLabel1.Text = "Poznámka :"
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(617, 22)
        Me.InfoLabel1.TabIndex = 0
        Me.InfoLabel1.UnlockButton = False
        Me.InfoLabel1.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.UltraLabel14)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Controls.Add(Me.BtnDenikDokladu)
        Me.Panel6.Controls.Add(Me.BtnPredkontace)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 368)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(617, 44)
        Me.Panel6.TabIndex = 2
        '
        'UltraLabel14
        '
        Appearance23.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance23.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel14.Appearance = Appearance23
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(617, 1)
        Me.UltraLabel14.TabIndex = 8
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Uhrada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(617, 412)
        Me.Controls.Add(Me.Add_Uhrada_Fill_Panel)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.InfoLabel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Uhrada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Úhrada dokladu"
        CType(Me.nmKurz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCastka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmCastkaUhrady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboFormaUhrady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_Uhrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_Uhrada_Fill_Panel.ResumeLayout(False)
        Me.Add_Uhrada_Fill_Panel.PerformLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
