Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetSidlo
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.set_Sidlo_Fill_Panel = New System.Windows.Forms.Panel()
        Me.TxtZnacka4 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.TxtZnacka3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtZnacka2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtZnacka1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label25 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label42 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label43 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label29 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboStat = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.optNeplatceDPH = New System.Windows.Forms.RadioButton()
        Me.optPlatceDPH = New System.Windows.Forms.RadioButton()
        Me.txtDIC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtICO = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtWww = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMobil = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFax = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtTelefon = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtKraj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtOkres = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtMesto = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtUlice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtPsc = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label12 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.set_Sidlo_Fill_Panel.SuspendLayout()
        CType(Me.TxtZnacka4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZnacka3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZnacka2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtZnacka1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtICO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set_Sidlo_Fill_Panel
        '
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtZnacka4)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtZnacka3)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtZnacka2)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtZnacka1)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label25)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label42)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label43)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label29)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.CboStat)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.optNeplatceDPH)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.optPlatceDPH)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtDIC)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtICO)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtNazev)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtWww)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtEmail)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtMobil)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtFax)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.txtTelefon)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtKraj)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtOkres)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtMesto)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtUlice)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.TxtPsc)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label10)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label12)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label8)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label2)
        Me.set_Sidlo_Fill_Panel.Controls.Add(Me.Label3)
        Me.set_Sidlo_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Sidlo_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Sidlo_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Sidlo_Fill_Panel.Name = "set_Sidlo_Fill_Panel"
        Me.set_Sidlo_Fill_Panel.Size = New System.Drawing.Size(469, 531)
        Me.set_Sidlo_Fill_Panel.TabIndex = 0
        '
        'TxtZnacka4
        '
        Me.TxtZnacka4.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.[Default]
        Me.TxtZnacka4.AlwaysInEditMode = True
        Me.TxtZnacka4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtZnacka4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.TxtZnacka4.DateTime = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.TxtZnacka4.DropDownCalendarAlignment = Infragistics.Win.DropDownListAlignment.Right
        Me.TxtZnacka4.FormatString = "dd.MM.yyyy"
        Me.TxtZnacka4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtZnacka4.Location = New System.Drawing.Point(355, 385)
        Me.TxtZnacka4.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.TxtZnacka4.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.TxtZnacka4.Name = "TxtZnacka4"
        Me.TxtZnacka4.Size = New System.Drawing.Size(101, 19)
        Me.TxtZnacka4.TabIndex = 489
        Me.TxtZnacka4.Value = Nothing
        '
        'TxtZnacka3
        '
        Me.TxtZnacka3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtZnacka3.Location = New System.Drawing.Point(234, 385)
        Me.TxtZnacka3.Name = "TxtZnacka3"
        Me.TxtZnacka3.Size = New System.Drawing.Size(44, 19)
        Me.TxtZnacka3.TabIndex = 488
        '
        'TxtZnacka2
        '
        Me.TxtZnacka2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtZnacka2.Location = New System.Drawing.Point(111, 385)
        Me.TxtZnacka2.Name = "TxtZnacka2"
        Me.TxtZnacka2.Size = New System.Drawing.Size(67, 19)
        Me.TxtZnacka2.TabIndex = 487
        '
        'TxtZnacka1
        '
        Me.TxtZnacka1.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtZnacka1.Location = New System.Drawing.Point(111, 364)
        Me.TxtZnacka1.Name = "TxtZnacka1"
        Me.TxtZnacka1.Size = New System.Drawing.Size(345, 19)
        Me.TxtZnacka1.TabIndex = 486
        '
        'Label25
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.Label25.Appearance = Appearance14
        Me.Label25.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(283, 386)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(70, 17)
        Me.Label25.TabIndex = 485
        Me.Label25.Tag = "<LS:1708#>"
        Me.Label25.Text = "Den zápisu :"
        '
        'Label42
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label42.Appearance = Appearance1
        Me.Label42.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(55, 385)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(54, 18)
        Me.Label42.TabIndex = 483
        Me.Label42.Tag = "<LS:1706#>"
        Me.Label42.Text = "Oddíl :"
        '
        'Label43
        '
        Appearance29.TextHAlignAsString = "Right"
        Me.Label43.Appearance = Appearance29
        Me.Label43.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(4, 364)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(105, 18)
        Me.Label43.TabIndex = 482
        Me.Label43.Tag = "<LS:1705#>"
        Me.Label43.Text = "Obchodní soud :"
        '
        'Label29
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label29.Appearance = Appearance10
        Me.Label29.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(184, 385)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(48, 18)
        Me.Label29.TabIndex = 484
        Me.Label29.Tag = "<LS:1707#>"
        Me.Label29.Text = "Vložka :"
        '
        'CboStat
        '
        Me.CboStat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboStat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboStat.Location = New System.Drawing.Point(111, 159)
        Me.CboStat.Name = "CboStat"
        Me.CboStat.Size = New System.Drawing.Size(345, 19)
        Me.CboStat.TabIndex = 481
        '
        'optNeplatceDPH
        '
        Me.optNeplatceDPH.Location = New System.Drawing.Point(111, 338)
        Me.optNeplatceDPH.Name = "optNeplatceDPH"
        Me.optNeplatceDPH.Size = New System.Drawing.Size(150, 24)
        Me.optNeplatceDPH.TabIndex = 480
        Me.optNeplatceDPH.TabStop = True
        Me.optNeplatceDPH.Tag = "<LS:1704#>"
        Me.optNeplatceDPH.Text = "Neplátce DPH"
        Me.optNeplatceDPH.UseVisualStyleBackColor = True
        '
        'optPlatceDPH
        '
        Me.optPlatceDPH.Location = New System.Drawing.Point(111, 318)
        Me.optPlatceDPH.Name = "optPlatceDPH"
        Me.optPlatceDPH.Size = New System.Drawing.Size(150, 24)
        Me.optPlatceDPH.TabIndex = 479
        Me.optPlatceDPH.TabStop = True
        Me.optPlatceDPH.Tag = "<LS:1703#>"
        Me.optPlatceDPH.Text = "Plátce DPH"
        Me.optPlatceDPH.UseVisualStyleBackColor = True
        '
        'txtDIC
        '
        Me.txtDIC.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDIC.Location = New System.Drawing.Point(330, 296)
        Me.txtDIC.MaxLength = 255
        Me.txtDIC.Name = "txtDIC"
        Me.txtDIC.Size = New System.Drawing.Size(126, 19)
        Me.txtDIC.TabIndex = 478
        '
        'UltraLabel9
        '
        Appearance33.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance33
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel9.Location = New System.Drawing.Point(269, 296)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel9.Size = New System.Drawing.Size(55, 18)
        Me.UltraLabel9.TabIndex = 477
        Me.UltraLabel9.Tag = "<LS:1702#>"
        Me.UltraLabel9.Text = "DIČ :"
        '
        'txtICO
        '
        Me.txtICO.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtICO.Location = New System.Drawing.Point(111, 296)
        Me.txtICO.MaxLength = 255
        Me.txtICO.Name = "txtICO"
        Me.txtICO.Size = New System.Drawing.Size(89, 19)
        Me.txtICO.TabIndex = 476
        '
        'UltraLabel2
        '
        Appearance32.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance32
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 296)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel2.TabIndex = 475
        Me.UltraLabel2.Tag = "<LS:1701#>"
        Me.UltraLabel2.Text = "IČ :"
        '
        'txtNazev
        '
        Me.txtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNazev.Location = New System.Drawing.Point(111, 12)
        Me.txtNazev.MaxLength = 255
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(345, 19)
        Me.txtNazev.TabIndex = 474
        '
        'UltraLabel1
        '
        Appearance34.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance34
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel1.TabIndex = 473
        Me.UltraLabel1.Tag = "<LS:1689#>"
        Me.UltraLabel1.Text = "Název :"
        '
        'UltraLabel6
        '
        Appearance35.TextHAlignAsString = "Right"
        Me.UltraLabel6.Appearance = Appearance35
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel6.Location = New System.Drawing.Point(13, 160)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel6.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel6.TabIndex = 471
        Me.UltraLabel6.Tag = "<LS:1695#>"
        Me.UltraLabel6.Text = "Stát :"
        '
        'txtWww
        '
        Me.txtWww.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWww.Location = New System.Drawing.Point(111, 276)
        Me.txtWww.MaxLength = 255
        Me.txtWww.Name = "txtWww"
        Me.txtWww.Size = New System.Drawing.Size(345, 19)
        Me.txtWww.TabIndex = 470
        '
        'UltraLabel5
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance12
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel5.Location = New System.Drawing.Point(13, 276)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel5.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel5.TabIndex = 469
        Me.UltraLabel5.Tag = "<LS:1700#>"
        Me.UltraLabel5.Text = "www :"
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtEmail.Location = New System.Drawing.Point(111, 255)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(345, 19)
        Me.txtEmail.TabIndex = 468
        '
        'UltraLabel4
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel4.Location = New System.Drawing.Point(13, 255)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel4.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel4.TabIndex = 467
        Me.UltraLabel4.Tag = "<LS:1699#>"
        Me.UltraLabel4.Text = "E-mail :"
        '
        'txtMobil
        '
        Me.txtMobil.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMobil.Location = New System.Drawing.Point(111, 234)
        Me.txtMobil.MaxLength = 255
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(345, 19)
        Me.txtMobil.TabIndex = 466
        '
        'UltraLabel3
        '
        Appearance24.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance24
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 234)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel3.TabIndex = 465
        Me.UltraLabel3.Tag = "<LS:1698#>"
        Me.UltraLabel3.Text = "Mobil :"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFax.Location = New System.Drawing.Point(111, 213)
        Me.txtFax.MaxLength = 255
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(345, 19)
        Me.txtFax.TabIndex = 464
        '
        'UltraLabel7
        '
        Appearance31.TextHAlignAsString = "Right"
        Me.UltraLabel7.Appearance = Appearance31
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel7.Location = New System.Drawing.Point(13, 213)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel7.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel7.TabIndex = 463
        Me.UltraLabel7.Tag = "<LS:1697#>"
        Me.UltraLabel7.Text = "Fax :"
        '
        'txtTelefon
        '
        Me.txtTelefon.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtTelefon.Location = New System.Drawing.Point(111, 192)
        Me.txtTelefon.MaxLength = 255
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(345, 19)
        Me.txtTelefon.TabIndex = 462
        '
        'UltraLabel8
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel8.Appearance = Appearance6
        Me.UltraLabel8.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel8.Location = New System.Drawing.Point(13, 192)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel8.Size = New System.Drawing.Size(96, 18)
        Me.UltraLabel8.TabIndex = 461
        Me.UltraLabel8.Tag = "<LS:1696#>"
        Me.UltraLabel8.Text = "Telefon :"
        '
        'TxtKraj
        '
        Me.TxtKraj.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtKraj.Location = New System.Drawing.Point(111, 139)
        Me.TxtKraj.Name = "TxtKraj"
        Me.TxtKraj.Size = New System.Drawing.Size(345, 19)
        Me.TxtKraj.TabIndex = 456
        Me.TxtKraj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtOkres
        '
        Me.TxtOkres.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtOkres.Location = New System.Drawing.Point(111, 119)
        Me.TxtOkres.MaxLength = 255
        Me.TxtOkres.Name = "TxtOkres"
        Me.TxtOkres.Size = New System.Drawing.Size(345, 19)
        Me.TxtOkres.TabIndex = 455
        '
        'TxtMesto
        '
        Me.TxtMesto.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtMesto.Location = New System.Drawing.Point(111, 99)
        Me.TxtMesto.MaxLength = 255
        Me.TxtMesto.Name = "TxtMesto"
        Me.TxtMesto.Size = New System.Drawing.Size(345, 19)
        Me.TxtMesto.TabIndex = 454
        '
        'TxtUlice
        '
        Me.TxtUlice.AcceptsReturn = True
        Me.TxtUlice.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtUlice.Location = New System.Drawing.Point(111, 35)
        Me.TxtUlice.MaxLength = 150
        Me.TxtUlice.Multiline = True
        Me.TxtUlice.Name = "TxtUlice"
        Me.TxtUlice.Size = New System.Drawing.Size(345, 42)
        Me.TxtUlice.TabIndex = 460
        '
        'TxtPsc
        '
        Me.TxtPsc.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPsc.Location = New System.Drawing.Point(111, 79)
        Me.TxtPsc.MaxLength = 50
        Me.TxtPsc.Name = "TxtPsc"
        Me.TxtPsc.Size = New System.Drawing.Size(66, 19)
        Me.TxtPsc.TabIndex = 453
        '
        'Label10
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance7
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(96, 18)
        Me.Label10.TabIndex = 449
        Me.Label10.Tag = "<LS:1693#>"
        Me.Label10.Text = "Okres :"
        '
        'Label12
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label12.Appearance = Appearance8
        Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(13, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(96, 20)
        Me.Label12.TabIndex = 448
        Me.Label12.Tag = "<LS:1694#>"
        Me.Label12.Text = "Kraj :"
        '
        'Label8
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance9
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(13, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(96, 18)
        Me.Label8.TabIndex = 450
        Me.Label8.Tag = "<LS:1691#>"
        Me.Label8.Text = "PSČ :"
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 40)
        Me.Label2.TabIndex = 452
        Me.Label2.Tag = "<LS:1690#>"
        Me.Label2.Text = "Ulice :"
        '
        'Label3
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(96, 18)
        Me.Label3.TabIndex = 451
        Me.Label3.Tag = "<LS:1692#>"
        Me.Label3.Text = "Město :"
        '
        'sctlSetSidlo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.set_Sidlo_Fill_Panel)
        Me.Name = "sctlSetSidlo"
        Me.Size = New System.Drawing.Size(469, 531)
        Me.set_Sidlo_Fill_Panel.ResumeLayout(False)
        Me.set_Sidlo_Fill_Panel.PerformLayout()
        CType(Me.TxtZnacka4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZnacka3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZnacka2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtZnacka1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtICO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWww, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtKraj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOkres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUlice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPsc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents set_Sidlo_Fill_Panel As System.Windows.Forms.Panel
    Public WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtWww As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtMobil As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtFax As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtTelefon As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents TxtKraj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtOkres As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtMesto As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtUlice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtPsc As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtDIC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents txtICO As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optNeplatceDPH As System.Windows.Forms.RadioButton
    Friend WithEvents optPlatceDPH As System.Windows.Forms.RadioButton
    Friend WithEvents CboStat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents TxtZnacka4 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Public WithEvents TxtZnacka3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtZnacka2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents TxtZnacka1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label25 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label42 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label43 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label29 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
