Namespace Setting.ActiveXControls
Partial Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        txtCelkovySoucetPredKopie.Size = New System.Drawing.Size(421, 18)
        txtCelkovySoucetPredKopie.TabIndex = 137
        txtCelkovySoucetPredKopie.Text = ""
        txtCelkovySoucetPredKopie.WordWrap = False
        Me.GroupBox4.Controls.Add(Me.txtTřetíRidiciZnakKopie)
        Me.GroupBox4.Controls.Add(Me.txtDruhýRidiciZnakKopie)
        Me.GroupBox4.Controls.Add(Me.txtPrvniRidiciZnakKopie)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.nmPocetRidicichZnakuKopie)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.nmPosunPocetRadkuKopie)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.nmImpulzOtevreniZasuvkyKopie)
        Me.GroupBox4.Controls.Add(Me.Label83)
        Me.GroupBox4.Controls.Add(Me.nmDelkaPolozkyKopie)
        Me.GroupBox4.Controls.Add(Me.Label84)
        Me.GroupBox4.Controls.Add(Me.nmZarovnavatCastkyKopie)
        Me.GroupBox4.Controls.Add(Me.Label85)
        Me.GroupBox4.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox4.TabIndex = 136
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ostatní nastavení"
        '
        'txtTřetíRidiciZnakKopie
        '
        Me.txtTřetíRidiciZnakKopie.Location = New System.Drawing.Point(192, 204)
        Me.txtTřetíRidiciZnakKopie.Name = "txtTřetíRidiciZnakKopie"
        Me.txtTřetíRidiciZnakKopie.Size = New System.Drawing.Size(65, 21)
        Me.txtTřetíRidiciZnakKopie.TabIndex = 42
        '
        'txtDruhýRidiciZnakKopie
        '
        Me.txtDruhýRidiciZnakKopie.Location = New System.Drawing.Point(192, 182)
        Me.txtDruhýRidiciZnakKopie.Name = "txtDruhýRidiciZnakKopie"
        Me.txtDruhýRidiciZnakKopie.Size = New System.Drawing.Size(65, 21)
        Me.txtDruhýRidiciZnakKopie.TabIndex = 41
        '
        'txtPrvniRidiciZnakKopie
        '
        Me.txtPrvniRidiciZnakKopie.Location = New System.Drawing.Point(192, 160)
        Me.txtPrvniRidiciZnakKopie.Name = "txtPrvniRidiciZnakKopie"
        Me.txtPrvniRidiciZnakKopie.Size = New System.Drawing.Size(65, 21)
        Me.txtPrvniRidiciZnakKopie.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 212)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Třetí řídící znak"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 186)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Druhý řídící znak"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(7, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "První řídící znak"
        '
        'nmPocetRidicichZnakuKopie
        '
        Me.nmPocetRidicichZnakuKopie.Location = New System.Drawing.Point(192, 129)
        Me.nmPocetRidicichZnakuKopie.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nmPocetRidicichZnakuKopie.Name = "nmPocetRidicichZnakuKopie"
        Me.nmPocetRidicichZnakuKopie.Size = New System.Drawing.Size(65, 20)
        Me.nmPocetRidicichZnakuKopie.TabIndex = 34
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(156, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Počet říd. znaků pro odstřinutí "
        '
        'nmPosunPocetRadkuKopie
        '
        Me.nmPosunPocetRadkuKopie.Location = New System.Drawing.Point(192, 103)
        Me.nmPosunPocetRadkuKopie.Name = "nmPosunPocetRadkuKopie"
        Me.nmPosunPocetRadkuKopie.Size = New System.Drawing.Size(65, 20)
        Me.nmPosunPocetRadkuKopie.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Po tisku posunout o počet řádků :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(263, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "ms"
        '
        'nmImpulzOtevreniZasuvkyKopie
        '
        Me.nmImpulzOtevreniZasuvkyKopie.Location = New System.Drawing.Point(192, 77)
        Me.nmImpulzOtevreniZasuvkyKopie.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmImpulzOtevreniZasuvkyKopie.Name = "nmImpulzOtevreniZasuvkyKopie"
        Me.nmImpulzOtevreniZasuvkyKopie.Size = New System.Drawing.Size(65, 20)
        Me.nmImpulzOtevreniZasuvkyKopie.TabIndex = 29
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(7, 82)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(183, 13)
        Me.Label83.TabIndex = 28
        Me.Label83.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'nmDelkaPolozkyKopie
        '
        Me.nmDelkaPolozkyKopie.Location = New System.Drawing.Point(192, 49)
        Me.nmDelkaPolozkyKopie.Name = "nmDelkaPolozkyKopie"
        Me.nmDelkaPolozkyKopie.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozkyKopie.TabIndex = 27
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(7, 56)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(112, 13)
        Me.Label84.TabIndex = 26
        Me.Label84.Text = "Délka názvu položky :"
        '
        'nmZarovnavatCastkyKopie
        '
        Me.nmZarovnavatCastkyKopie.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyKopie.Name = "nmZarovnavatCastkyKopie"
        Me.nmZarovnavatCastkyKopie.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyKopie.TabIndex = 25
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(7, 23)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(179, 13)
        Me.Label85.TabIndex = 23
        Me.Label85.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel9
        '
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel9.TabIndex = 135
        Me.UltraLabel9.Text = "text po :"
        '
        'UltraLabel10
        '
        Me.UltraLabel10.AutoSize = True
        Me.UltraLabel10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel10.TabIndex = 134
        Me.UltraLabel10.Text = "text před :"
        '
        'UltraLabel11
        '
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel11.TabIndex = 130
        Me.UltraLabel11.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.UltraTabControl3)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox2.TabIndex = 128
        Me.UltraGroupBox2.Text = "Legenda"
        Me.UltraGroupBox2.WrapText = False
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl3.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl3.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl3.TabIndex = 0
        UltraTab19.TabPage = Me.UltraTabPageControl9
        UltraTab19.Text = "Základní informace"
        UltraTab20.TabPage = Me.UltraTabPageControl7
        UltraTab20.Text = "Odběratel"
        UltraTab21.TabPage = Me.UltraTabPageControl8
        UltraTab21.Text = "Souhrn DPH"
        UltraTab22.TabPage = Me.UltraTabPageControl11
        UltraTab22.Text = "Grafika"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab19, UltraTab20, UltraTab21, UltraTab22})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(359, 356)
        '
        'richZahlaviKopie
        '
        Me.richZahlaviKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviKopie.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviKopie.Name = "richZahlaviKopie"
        Me.richZahlaviKopie.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviKopie.TabIndex = 127
        Me.richZahlaviKopie.Text = ""
        Me.richZahlaviKopie.WordWrap = False
        '
        'UltraLabel12
        '
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel12.TabIndex = 126
        Me.UltraLabel12.Text = "Záhlaví :"
        '
        'richZapatiKopie
        '
        Me.richZapatiKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiKopie.Location = New System.Drawing.Point(8, 537)
        Me.richZapatiKopie.Name = "richZapatiKopie"
        Me.richZapatiKopie.Size = New System.Drawing.Size(511, 148)
        Me.richZapatiKopie.TabIndex = 125
        Me.richZapatiKopie.Text = ""
        Me.richZapatiKopie.WordWrap = False
        '
        'UltraLabel13
        '
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel13.TabIndex = 124
        Me.UltraLabel13.Text = "Zápatí :"
        '
        'UltraLabel14
        '
        Me.UltraLabel14.AutoSize = True
        Me.UltraLabel14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel14.TabIndex = 123
        Me.UltraLabel14.Text = "Celkový součet :"
        '
        'RichSouhrnDPHKopie
        '
        Me.RichSouhrnDPHKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichSouhrnDPHKopie.Location = New System.Drawing.Point(8, 328)
        Me.RichSouhrnDPHKopie.Name = "RichSouhrnDPHKopie"
        Me.RichSouhrnDPHKopie.Size = New System.Drawing.Size(511, 96)
        Me.RichSouhrnDPHKopie.TabIndex = 122
        Me.RichSouhrnDPHKopie.Text = ""
        Me.RichSouhrnDPHKopie.WordWrap = False
        '
        'UltraLabel15
        '
        Me.UltraLabel15.AutoSize = True
        Me.UltraLabel15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel15.TabIndex = 121
        Me.UltraLabel15.Text = "Souhrn DPH :"
        '
        'RichPolozkyKopie
        '
        Me.RichPolozkyKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichPolozkyKopie.Location = New System.Drawing.Point(8, 235)
        Me.RichPolozkyKopie.Name = "RichPolozkyKopie"
        Me.RichPolozkyKopie.Size = New System.Drawing.Size(511, 59)
        Me.RichPolozkyKopie.TabIndex = 120
        Me.RichPolozkyKopie.Text = ""
        Me.RichPolozkyKopie.WordWrap = False
        '
        'UltraLabel16
        '
        Me.UltraLabel16.AutoSize = True
        Me.UltraLabel16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel16.TabIndex = 119
        Me.UltraLabel16.Text = "Položky :"
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Controls.Add(Me.txtCelkovySoucetPoStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.txtCelkovySoucetPredStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.GroupBox18)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel75)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel68)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel69)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel70)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraGroupBox10)
        Me.UltraTabPageControl23.Controls.Add(Me.richZahlaviStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.richZapatiStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel71)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel72)
        Me.UltraTabPageControl23.Controls.Add(Me.richSouhrnDPHStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel73)
        Me.UltraTabPageControl23.Controls.Add(Me.richPolozkyStorno)
        Me.UltraTabPageControl23.Controls.Add(Me.UltraLabel74)
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(1041, 699)
        '
        'txtCelkovySoucetPoStorno
        '
        Me.txtCelkovySoucetPoStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPoStorno.Location = New System.Drawing.Point(98, 490)
        Me.txtCelkovySoucetPoStorno.Multiline = False
        Me.txtCelkovySoucetPoStorno.Name = "txtCelkovySoucetPoStorno"
        Me.txtCelkovySoucetPoStorno.Size = New System.Drawing.Size(421, 18)
        Me.txtCelkovySoucetPoStorno.TabIndex = 154
        Me.txtCelkovySoucetPoStorno.Text = ""
        Me.txtCelkovySoucetPoStorno.WordWrap = False
        '
        'txtCelkovySoucetPredStorno
        '
        Me.txtCelkovySoucetPredStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPredStorno.Location = New System.Drawing.Point(98, 462)
        Me.txtCelkovySoucetPredStorno.Multiline = False
        Me.txtCelkovySoucetPredStorno.Name = "txtCelkovySoucetPredStorno"
        Me.txtCelkovySoucetPredStorno.Size = New System.Drawing.Size(421, 18)
        Me.txtCelkovySoucetPredStorno.TabIndex = 138
        Me.txtCelkovySoucetPredStorno.Text = ""
        Me.txtCelkovySoucetPredStorno.WordWrap = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtTretiRidiciZnakStorno)
        Me.GroupBox18.Controls.Add(Me.txtDruhyiRidiciZnakStorno)
        Me.GroupBox18.Controls.Add(Me.txtPrvniRidiciZnakStorno)
        Me.GroupBox18.Controls.Add(Me.Label86)
        Me.GroupBox18.Controls.Add(Me.Label87)
        Me.GroupBox18.Controls.Add(Me.Label88)
        Me.GroupBox18.Controls.Add(Me.nmPocetRidicichZnakuStorno)
        Me.GroupBox18.Controls.Add(Me.Label92)
        Me.GroupBox18.Controls.Add(Me.nmPosunPocetRadkuStorno)
        Me.GroupBox18.Controls.Add(Me.Label93)
        Me.GroupBox18.Controls.Add(Me.Label94)
        Me.GroupBox18.Controls.Add(Me.nmImpulzOtevreniZasuvkyStorno)
        Me.GroupBox18.Controls.Add(Me.Label95)
        Me.GroupBox18.Controls.Add(Me.nmDelkaPolozkyStorno)
        Me.GroupBox18.Controls.Add(Me.Label96)
        Me.GroupBox18.Controls.Add(Me.nmZarovnavatCastkyStorno)
        Me.GroupBox18.Controls.Add(Me.Label97)
        Me.GroupBox18.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox18.TabIndex = 153
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Ostatní nastavení"
        '
        'txtTretiRidiciZnakStorno
        '
        Me.txtTretiRidiciZnakStorno.Location = New System.Drawing.Point(192, 204)
        Me.txtTretiRidiciZnakStorno.Name = "txtTretiRidiciZnakStorno"
        Me.txtTretiRidiciZnakStorno.Size = New System.Drawing.Size(65, 21)
        Me.txtTretiRidiciZnakStorno.TabIndex = 42
        '
        'txtDruhyiRidiciZnakStorno
        '
        Me.txtDruhyiRidiciZnakStorno.Location = New System.Drawing.Point(192, 182)
        Me.txtDruhyiRidiciZnakStorno.Name = "txtDruhyiRidiciZnakStorno"
        Me.txtDruhyiRidiciZnakStorno.Size = New System.Drawing.Size(65, 21)
        Me.txtDruhyiRidiciZnakStorno.TabIndex = 41
        '
        'txtPrvniRidiciZnakStorno
        '
        Me.txtPrvniRidiciZnakStorno.Location = New System.Drawing.Point(192, 160)
        Me.txtPrvniRidiciZnakStorno.Name = "txtPrvniRidiciZnakStorno"
        Me.txtPrvniRidiciZnakStorno.Size = New System.Drawing.Size(65, 21)
        Me.txtPrvniRidiciZnakStorno.TabIndex = 40
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(7, 212)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(88, 13)
        Me.Label86.TabIndex = 39
        Me.Label86.Text = "Třetí řídící znak"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(7, 186)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(92, 13)
        Me.Label87.TabIndex = 37
        Me.Label87.Text = "Druhý řídící znak"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(7, 160)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(90, 13)
        Me.Label88.TabIndex = 35
        Me.Label88.Text = "První řídící znak"
        '
        'nmPocetRidicichZnakuStorno
        '
        Me.nmPocetRidicichZnakuStorno.Location = New System.Drawing.Point(192, 129)
        Me.nmPocetRidicichZnakuStorno.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nmPocetRidicichZnakuStorno.Name = "nmPocetRidicichZnakuStorno"
        Me.nmPocetRidicichZnakuStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmPocetRidicichZnakuStorno.TabIndex = 34
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(7, 134)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(156, 13)
        Me.Label92.TabIndex = 33
        Me.Label92.Text = "Počet říd. znaků pro odstřinutí "
        '
        'nmPosunPocetRadkuStorno
        '
        Me.nmPosunPocetRadkuStorno.Location = New System.Drawing.Point(192, 103)
        Me.nmPosunPocetRadkuStorno.Name = "nmPosunPocetRadkuStorno"
        Me.nmPosunPocetRadkuStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmPosunPocetRadkuStorno.TabIndex = 32
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(7, 108)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(168, 13)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "Po tisku posunout o počet řádků :"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(263, 82)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(20, 13)
        Me.Label94.TabIndex = 30
        Me.Label94.Text = "ms"
        '
        'nmImpulzOtevreniZasuvkyStorno
        '
        Me.nmImpulzOtevreniZasuvkyStorno.Location = New System.Drawing.Point(192, 77)
        Me.nmImpulzOtevreniZasuvkyStorno.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nmImpulzOtevreniZasuvkyStorno.Name = "nmImpulzOtevreniZasuvkyStorno"
        Me.nmImpulzOtevreniZasuvkyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmImpulzOtevreniZasuvkyStorno.TabIndex = 29
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(7, 82)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(183, 13)
        Me.Label95.TabIndex = 28
        Me.Label95.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'nmDelkaPolozkyStorno
        '
        Me.nmDelkaPolozkyStorno.Location = New System.Drawing.Point(192, 49)
        Me.nmDelkaPolozkyStorno.Name = "nmDelkaPolozkyStorno"
        Me.nmDelkaPolozkyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozkyStorno.TabIndex = 27
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(7, 56)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(112, 13)
        Me.Label96.TabIndex = 26
        Me.Label96.Text = "Délka názvu položky :"
        '
        'nmZarovnavatCastkyStorno
        '
        Me.nmZarovnavatCastkyStorno.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyStorno.Name = "nmZarovnavatCastkyStorno"
        Me.nmZarovnavatCastkyStorno.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyStorno.TabIndex = 25
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(7, 23)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(179, 13)
        Me.Label97.TabIndex = 23
        Me.Label97.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel75
        '
        Me.UltraLabel75.AutoSize = True
        Me.UltraLabel75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel75.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel75.Name = "UltraLabel75"
        Me.UltraLabel75.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel75.TabIndex = 152
        Me.UltraLabel75.Text = "Záhlaví :"
        '
        'UltraLabel68
        '
        Me.UltraLabel68.AutoSize = True
        Me.UltraLabel68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel68.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel68.Name = "UltraLabel68"
        Me.UltraLabel68.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel68.TabIndex = 151
        Me.UltraLabel68.Text = "text po :"
        '
        'UltraLabel69
        '
        Me.UltraLabel69.AutoSize = True
        Me.UltraLabel69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel69.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel69.Name = "UltraLabel69"
        Me.UltraLabel69.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel69.TabIndex = 150
        Me.UltraLabel69.Text = "text před :"
        '
        'UltraLabel70
        '
        Me.UltraLabel70.AutoSize = True
        Me.UltraLabel70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel70.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel70.Name = "UltraLabel70"
        Me.UltraLabel70.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel70.TabIndex = 146
        Me.UltraLabel70.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox10
        '
        Me.UltraGroupBox10.Controls.Add(Me.UltraTabControl12)
        Me.UltraGroupBox10.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox10.Name = "UltraGroupBox10"
        Me.UltraGroupBox10.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox10.TabIndex = 144
        Me.UltraGroupBox10.Text = "Legenda"
        Me.UltraGroupBox10.WrapText = False
        '
        'UltraTabControl12
        '
        Me.UltraTabControl12.Controls.Add(Me.UltraTabSharedControlsPage14)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl42)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl47)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl48)
        Me.UltraTabControl12.Controls.Add(Me.UltraTabPageControl49)
        Me.UltraTabControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl12.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl12.Name = "UltraTabControl12"
        Me.UltraTabControl12.SharedControlsPage = Me.UltraTabSharedControlsPage14
        Me.UltraTabControl12.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl12.TabIndex = 0
        UltraTab9.TabPage = Me.UltraTabPageControl48
        UltraTab9.Text = "Základní informace"
        UltraTab10.TabPage = Me.UltraTabPageControl42
        UltraTab10.Text = "Odběratel"
        UltraTab11.TabPage = Me.UltraTabPageControl47
        UltraTab11.Text = "Souhrn DPH"
        UltraTab12.TabPage = Me.UltraTabPageControl49
        UltraTab12.Text = "Grafika"
        Me.UltraTabControl12.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab9, UltraTab10, UltraTab11, UltraTab12})
        '
        'UltraTabSharedControlsPage14
        '
        Me.UltraTabSharedControlsPage14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage14.Name = "UltraTabSharedControlsPage14"
        Me.UltraTabSharedControlsPage14.Size = New System.Drawing.Size(359, 356)
        '
        'richZahlaviStorno
        '
        Me.richZahlaviStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviStorno.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviStorno.Name = "richZahlaviStorno"
        Me.richZahlaviStorno.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviStorno.TabIndex = 143
        Me.richZahlaviStorno.Text = ""
        Me.richZahlaviStorno.WordWrap = False
        '
        'richZapatiStorno
        '
        Me.richZapatiStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiStorno.Location = New System.Drawing.Point(8, 537)
        Me.richZapatiStorno.Name = "richZapatiStorno"
        Me.richZapatiStorno.Size = New System.Drawing.Size(511, 148)
        Me.richZapatiStorno.TabIndex = 142
        Me.richZapatiStorno.Text = ""
        Me.richZapatiStorno.WordWrap = False
        '
        'UltraLabel71
        '
        Me.UltraLabel71.AutoSize = True
        Me.UltraLabel71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel71.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel71.Name = "UltraLabel71"
        Me.UltraLabel71.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel71.TabIndex = 141
        Me.UltraLabel71.Text = "Zápatí :"
        '
        'UltraLabel72
        '
        Me.UltraLabel72.AutoSize = True
        Me.UltraLabel72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel72.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel72.Name = "UltraLabel72"
        Me.UltraLabel72.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel72.TabIndex = 140
        Me.UltraLabel72.Text = "Celkový součet :"
        '
        'richSouhrnDPHStorno
        '
        Me.richSouhrnDPHStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richSouhrnDPHStorno.Location = New System.Drawing.Point(8, 328)
        Me.richSouhrnDPHStorno.Name = "richSouhrnDPHStorno"
        Me.richSouhrnDPHStorno.Size = New System.Drawing.Size(511, 96)
        Me.richSouhrnDPHStorno.TabIndex = 139
        Me.richSouhrnDPHStorno.Text = ""
        Me.richSouhrnDPHStorno.WordWrap = False
        '
        'UltraLabel73
        '
        Me.UltraLabel73.AutoSize = True
        Me.UltraLabel73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel73.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel73.Name = "UltraLabel73"
        Me.UltraLabel73.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel73.TabIndex = 138
        Me.UltraLabel73.Text = "Souhrn DPH :"
        '
        'richPolozkyStorno
        '
        Me.richPolozkyStorno.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richPolozkyStorno.Location = New System.Drawing.Point(8, 235)
        Me.richPolozkyStorno.Name = "richPolozkyStorno"
        Me.richPolozkyStorno.Size = New System.Drawing.Size(511, 59)
        Me.richPolozkyStorno.TabIndex = 137
        Me.richPolozkyStorno.Text = ""
        Me.richPolozkyStorno.WordWrap = False
        '
        'UltraLabel74
        '
        Me.UltraLabel74.AutoSize = True
        Me.UltraLabel74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel74.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel74.Name = "UltraLabel74"
        Me.UltraLabel74.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel74.TabIndex = 136
        Me.UltraLabel74.Text = "Položky :"
        '
        'UltraTabPageControl16
        '
        Me.UltraTabPageControl16.Controls.Add(Me.UltraTextEditor4)
        Me.UltraTabPageControl16.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl16.Name = "UltraTabPageControl16"
        Me.UltraTabPageControl16.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor4
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor4.Appearance = Appearance7
        Me.UltraTextEditor4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor4.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor4.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor4.Multiline = True
        Me.UltraTextEditor4.Name = "UltraTextEditor4"
        Me.UltraTextEditor4.ReadOnly = True
        Me.UltraTextEditor4.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor4.TabIndex = 0
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Controls.Add(Me.UltraTextEditor2)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor2
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor2.Appearance = Appearance8
        Me.UltraTextEditor2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor2.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor2.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor2.Multiline = True
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.ReadOnly = True
        Me.UltraTextEditor2.Size = New System.Drawing.Size(305, 313)
        Me.UltraTextEditor2.TabIndex = 1
        '
        'UltraTabPageControl15
        '
        Me.UltraTabPageControl15.Controls.Add(Me.UltraTextEditor3)
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor3
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor3.Appearance = Appearance9
        Me.UltraTextEditor3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor3.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor3.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor3.Multiline = True
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.ReadOnly = True
        Me.UltraTextEditor3.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor3.TabIndex = 1
        '
        'UltraTabPageControl17
        '
        Me.UltraTabPageControl17.Controls.Add(Me.UltraTextEditor5)
        Me.UltraTabPageControl17.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl17.Name = "UltraTabPageControl17"
        Me.UltraTabPageControl17.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor5
        '
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor5.Appearance = Appearance10
        Me.UltraTextEditor5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor5.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor5.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor5.Multiline = True
        Me.UltraTextEditor5.Name = "UltraTextEditor5"
        Me.UltraTextEditor5.ReadOnly = True
        Me.UltraTextEditor5.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor5.TabIndex = 2
        '
        'UltraTabPageControl21
        '
        Me.UltraTabPageControl21.Controls.Add(Me.UltraTextEditor10)
        Me.UltraTabPageControl21.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl21.Name = "UltraTabPageControl21"
        Me.UltraTabPageControl21.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor10
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor10.Appearance = Appearance14
        Me.UltraTextEditor10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor10.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor10.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor10.Multiline = True
        Me.UltraTextEditor10.Name = "UltraTextEditor10"
        Me.UltraTextEditor10.ReadOnly = True
        Me.UltraTextEditor10.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor10.TabIndex = 0
        '
        'UltraTabPageControl19
        '
        Me.UltraTabPageControl19.Controls.Add(Me.UltraTextEditor8)
        Me.UltraTabPageControl19.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl19.Name = "UltraTabPageControl19"
        Me.UltraTabPageControl19.Size = New System.Drawing.Size(359, 356)
    End Sub

End Class
End Namespace
