Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim UltraTab49 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab50 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab51 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab52 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab53 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab54 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab55 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab56 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraLabel17.Location = New System.Drawing.Point(106, 12)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(912, 23)
        Me.UltraLabel17.TabIndex = 112
        Me.UltraLabel17.Text = "VYVOJ02 ( lokální PC )"
        Me.UltraLabel18.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel18.TabIndex = 111
        Me.UltraLabel18.Text = "Název Stanice :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.UltraButton2)
        Me.GroupBox5.Controls.Add(Me.UltraTextEditor1)
        Me.GroupBox5.Location = New System.Drawing.Point(250, 44)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 92)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Test komunikace"
        '
        'UltraButton2
        '
        Me.UltraButton2.Location = New System.Drawing.Point(240, 56)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton2.TabIndex = 111
        Me.UltraButton2.Text = "Tisk"
        '
        'UltraTextEditor1
        '
        Me.UltraTextEditor1.Location = New System.Drawing.Point(13, 26)
        Me.UltraTextEditor1.Name = "UltraTextEditor1"
        Me.UltraTextEditor1.Size = New System.Drawing.Size(302, 21)
        Me.UltraTextEditor1.TabIndex = 23
        Me.UltraTextEditor1.Text = "Testovací text"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.UltraNumericEditor1)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor1)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor2)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor3)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor4)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor5)
        Me.GroupBox6.Controls.Add(Me.UltraComboEditor6)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 47)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(225, 303)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Nastavení portu"
        '
        'UltraNumericEditor1
        '
        Me.UltraNumericEditor1.Location = New System.Drawing.Point(128, 249)
        Me.UltraNumericEditor1.MinValue = 0
        Me.UltraNumericEditor1.Name = "UltraNumericEditor1"
        Me.UltraNumericEditor1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor1.Size = New System.Drawing.Size(76, 21)
        Me.UltraNumericEditor1.TabIndex = 23
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 249)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "TimeOut Interval (ms) :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 219)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Řízení toku :"
        '
        'UltraComboEditor1
        '
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor1.Location = New System.Drawing.Point(128, 210)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor1.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 179)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 13)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "Datové bity :"
        '
        'UltraComboEditor2
        '
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor2.Location = New System.Drawing.Point(128, 170)
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor2.TabIndex = 14
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 139)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 13)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "Počet stop bitů :"
        '
        'UltraComboEditor3
        '
        Me.UltraComboEditor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor3.Location = New System.Drawing.Point(128, 130)
        Me.UltraComboEditor3.Name = "UltraComboEditor3"
        Me.UltraComboEditor3.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor3.TabIndex = 13
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Parita :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Bity za sekundu :"
        '
        'UltraComboEditor4
        '
        Me.UltraComboEditor4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor4.Location = New System.Drawing.Point(128, 89)
        Me.UltraComboEditor4.Name = "UltraComboEditor4"
        Me.UltraComboEditor4.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor4.TabIndex = 12
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "Port :"
        '
        'UltraComboEditor5
        '
        Me.UltraComboEditor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor5.Location = New System.Drawing.Point(128, 54)
        Me.UltraComboEditor5.Name = "UltraComboEditor5"
        Me.UltraComboEditor5.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor5.TabIndex = 11
        '
        'UltraComboEditor6
        '
        Me.UltraComboEditor6.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor6.Location = New System.Drawing.Point(128, 18)
        Me.UltraComboEditor6.Name = "UltraComboEditor6"
        Me.UltraComboEditor6.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor6.TabIndex = 10
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt1)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt2)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel19)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel20)
        Me.UltraTabPageControl13.Controls.Add(Me.GroupBox7)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt3)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel22)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt4)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel23)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel24)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt5)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel25)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt6)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel26)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(1117, 738)
        '
        'RichTextBoxSyntaxHighligt1
        '
        Me.RichTextBoxSyntaxHighligt1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt1.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt1.Multiline = False
        Me.RichTextBoxSyntaxHighligt1.Name = "RichTextBoxSyntaxHighligt1"
        Me.RichTextBoxSyntaxHighligt1.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt1.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt1.Text = ""
        Me.RichTextBoxSyntaxHighligt1.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt2
        '
        Me.RichTextBoxSyntaxHighligt2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt2.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt2.Multiline = False
        Me.RichTextBoxSyntaxHighligt2.Name = "RichTextBoxSyntaxHighligt2"
        Me.RichTextBoxSyntaxHighligt2.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt2.TabIndex = 119
        Me.RichTextBoxSyntaxHighligt2.Text = ""
        Me.RichTextBoxSyntaxHighligt2.WordWrap = False
        '
        'UltraLabel19
        '
        Me.UltraLabel19.AutoSize = True
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel19.TabIndex = 118
        Me.UltraLabel19.Text = "text po :"
        '
        'UltraLabel20
        '
        Me.UltraLabel20.AutoSize = True
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel20.TabIndex = 117
        Me.UltraLabel20.Text = "text před :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.UltraTextEditor2)
        Me.GroupBox7.Controls.Add(Me.UltraTextEditor3)
        Me.GroupBox7.Controls.Add(Me.UltraTextEditor4)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox7.TabIndex = 115
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ostatní nastavení"
        '
        'UltraTextEditor2
        '
        Me.UltraTextEditor2.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor2.TabIndex = 42
        '
        'UltraTextEditor3
        '
        Me.UltraTextEditor3.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor3.TabIndex = 41
        '
        'UltraTextEditor4
        '
        Me.UltraTextEditor4.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor4.Name = "UltraTextEditor4"
        Me.UltraTextEditor4.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor4.TabIndex = 40
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(7, 212)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 13)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "Třetí řídící znak"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(7, 186)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(92, 13)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Druhý řídící znak"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 160)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "První řídící znak"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown1.TabIndex = 34
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(7, 134)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(156, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Počet říd. znaků pro odstřinutí "
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown2.TabIndex = 32
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(7, 108)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(168, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Po tisku posunout o počet řádků :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(263, 82)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 13)
        Me.Label32.TabIndex = 30
        Me.Label32.Text = "ms"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown3.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 82)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(183, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown4.TabIndex = 27
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 56)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(112, 13)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Délka názvu položky :"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown5.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(7, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(179, 13)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel21
        '
        Me.UltraLabel21.AutoSize = True
        Me.UltraLabel21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel21.TabIndex = 113
        Me.UltraLabel21.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.UltraTabControl5)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox3.TabIndex = 12
        Me.UltraGroupBox3.Text = "Legenda"
        Me.UltraGroupBox3.WrapText = False
        '
        'UltraTabControl5
        '
        Me.UltraTabControl5.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl5.Controls.Add(Me.UltraTabPageControl14)
        Me.UltraTabControl5.Controls.Add(Me.UltraTabPageControl15)
        Me.UltraTabControl5.Controls.Add(Me.UltraTabPageControl16)
        Me.UltraTabControl5.Controls.Add(Me.UltraTabPageControl17)
        Me.UltraTabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl5.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl5.Name = "UltraTabControl5"
        Me.UltraTabControl5.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl5.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl5.TabIndex = 0
        UltraTab49.TabPage = Me.UltraTabPageControl16
        UltraTab49.Text = "Základní informace"
        UltraTab50.TabPage = Me.UltraTabPageControl14
        UltraTab50.Text = "Odběratel"
        UltraTab51.TabPage = Me.UltraTabPageControl15
        UltraTab51.Text = "Souhrn DPH"
        UltraTab52.TabPage = Me.UltraTabPageControl17
        UltraTab52.Text = "Grafika"
        Me.UltraTabControl5.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab49, UltraTab50, UltraTab51, UltraTab52})
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(359, 356)
        '
        'RichTextBoxSyntaxHighligt3
        '
        Me.RichTextBoxSyntaxHighligt3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt3.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt3.Name = "RichTextBoxSyntaxHighligt3"
        Me.RichTextBoxSyntaxHighligt3.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt3.TabIndex = 11
        Me.RichTextBoxSyntaxHighligt3.Text = ""
        Me.RichTextBoxSyntaxHighligt3.WordWrap = False
        '
        'UltraLabel22
        '
        Me.UltraLabel22.AutoSize = True
        Me.UltraLabel22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel22.TabIndex = 10
        Me.UltraLabel22.Text = "Záhlaví :"
        '
        'RichTextBoxSyntaxHighligt4
        '
        Me.RichTextBoxSyntaxHighligt4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt4.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt4.Name = "RichTextBoxSyntaxHighligt4"
        Me.RichTextBoxSyntaxHighligt4.Size = New System.Drawing.Size(511, 148)
        Me.RichTextBoxSyntaxHighligt4.TabIndex = 9
        Me.RichTextBoxSyntaxHighligt4.Text = ""
        Me.RichTextBoxSyntaxHighligt4.WordWrap = False
        '
        'UltraLabel23
        '
        Me.UltraLabel23.AutoSize = True
        Me.UltraLabel23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel23.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel23.TabIndex = 8
        Me.UltraLabel23.Text = "Zápatí :"
        '
        'UltraLabel24
        '
        Me.UltraLabel24.AutoSize = True
        Me.UltraLabel24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel24.TabIndex = 6
        Me.UltraLabel24.Text = "Celkový součet :"
        '
        'RichTextBoxSyntaxHighligt5
        '
        Me.RichTextBoxSyntaxHighligt5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt5.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt5.Name = "RichTextBoxSyntaxHighligt5"
        Me.RichTextBoxSyntaxHighligt5.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt5.TabIndex = 5
        Me.RichTextBoxSyntaxHighligt5.Text = ""
        Me.RichTextBoxSyntaxHighligt5.WordWrap = False
        '
        'UltraLabel25
        '
        Me.UltraLabel25.AutoSize = True
        Me.UltraLabel25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel25.TabIndex = 4
        Me.UltraLabel25.Text = "Souhrn DPH :"
        '
        'RichTextBoxSyntaxHighligt6
        '
        Me.RichTextBoxSyntaxHighligt6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt6.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt6.Name = "RichTextBoxSyntaxHighligt6"
        Me.RichTextBoxSyntaxHighligt6.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt6.TabIndex = 3
        Me.RichTextBoxSyntaxHighligt6.Text = ""
        Me.RichTextBoxSyntaxHighligt6.WordWrap = False
        '
        'UltraLabel26
        '
        Me.UltraLabel26.AutoSize = True
        Me.UltraLabel26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel26.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel26.TabIndex = 2
        Me.UltraLabel26.Text = "Položky :"
        '
        'UltraTabPageControl18
        '
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt7)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt8)
        Me.UltraTabPageControl18.Controls.Add(Me.GroupBox8)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel27)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel28)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel29)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt9)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel30)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt10)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel31)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel32)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt11)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel33)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt12)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel34)
        Me.UltraTabPageControl18.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl18.Name = "UltraTabPageControl18"
        Me.UltraTabPageControl18.Size = New System.Drawing.Size(1117, 738)
        '
        'RichTextBoxSyntaxHighligt7
        '
        Me.RichTextBoxSyntaxHighligt7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt7.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt7.Multiline = False
        Me.RichTextBoxSyntaxHighligt7.Name = "RichTextBoxSyntaxHighligt7"
        Me.RichTextBoxSyntaxHighligt7.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt7.TabIndex = 138
        Me.RichTextBoxSyntaxHighligt7.Text = ""
        Me.RichTextBoxSyntaxHighligt7.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt8
        '
        Me.RichTextBoxSyntaxHighligt8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt8.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt8.Multiline = False
        Me.RichTextBoxSyntaxHighligt8.Name = "RichTextBoxSyntaxHighligt8"
        Me.RichTextBoxSyntaxHighligt8.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt8.TabIndex = 137
        Me.RichTextBoxSyntaxHighligt8.Text = ""
        Me.RichTextBoxSyntaxHighligt8.WordWrap = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.UltraTextEditor9)
        Me.GroupBox8.Controls.Add(Me.UltraTextEditor10)
        Me.GroupBox8.Controls.Add(Me.UltraTextEditor11)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox8.Controls.Add(Me.Label39)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox8.Controls.Add(Me.Label40)
        Me.GroupBox8.Controls.Add(Me.Label41)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox8.Controls.Add(Me.Label44)
        Me.GroupBox8.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox8.TabIndex = 136
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Ostatní nastavení"
        '
        'UltraTextEditor9
        '
        Me.UltraTextEditor9.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor9.Name = "UltraTextEditor9"
        Me.UltraTextEditor9.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor9.TabIndex = 42
        '
        'UltraTextEditor10
        '
        Me.UltraTextEditor10.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor10.Name = "UltraTextEditor10"
        Me.UltraTextEditor10.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor10.TabIndex = 41
        '
        'UltraTextEditor11
        '
        Me.UltraTextEditor11.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor11.Name = "UltraTextEditor11"
        Me.UltraTextEditor11.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor11.TabIndex = 40
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(7, 212)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 13)
        Me.Label36.TabIndex = 39
        Me.Label36.Text = "Třetí řídící znak"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(7, 186)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(92, 13)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "Druhý řídící znak"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(7, 160)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(90, 13)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "První řídící znak"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown6.TabIndex = 34
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(7, 134)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(156, 13)
        Me.Label39.TabIndex = 33
        Me.Label39.Text = "Počet říd. znaků pro odstřinutí "
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown7.TabIndex = 32
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 108)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(168, 13)
        Me.Label40.TabIndex = 31
        Me.Label40.Text = "Po tisku posunout o počet řádků :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(263, 82)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "ms"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown8.TabIndex = 29
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(7, 82)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(183, 13)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown9.TabIndex = 27
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(7, 56)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(112, 13)
        Me.Label43.TabIndex = 26
        Me.Label43.Text = "Délka názvu položky :"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown10.TabIndex = 25
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(7, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(179, 13)
        Me.Label44.TabIndex = 23
        Me.Label44.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel27
        '
        Me.UltraLabel27.AutoSize = True
        Me.UltraLabel27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel27.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel27.TabIndex = 135
        Me.UltraLabel27.Text = "text po :"
        '
        'UltraLabel28
        '
        Me.UltraLabel28.AutoSize = True
        Me.UltraLabel28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel28.TabIndex = 134
        Me.UltraLabel28.Text = "text před :"
        '
        'UltraLabel29
        '
        Me.UltraLabel29.AutoSize = True
        Me.UltraLabel29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel29.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel29.TabIndex = 130
        Me.UltraLabel29.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.UltraTabControl6)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox4.TabIndex = 128
        Me.UltraGroupBox4.Text = "Legenda"
        Me.UltraGroupBox4.WrapText = False
        '
        'UltraTabControl6
        '
        Me.UltraTabControl6.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl6.Controls.Add(Me.UltraTabPageControl19)
        Me.UltraTabControl6.Controls.Add(Me.UltraTabPageControl20)
        Me.UltraTabControl6.Controls.Add(Me.UltraTabPageControl21)
        Me.UltraTabControl6.Controls.Add(Me.UltraTabPageControl22)
        Me.UltraTabControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl6.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl6.Name = "UltraTabControl6"
        Me.UltraTabControl6.SharedControlsPage = Me.UltraTabSharedControlsPage6
        Me.UltraTabControl6.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl6.TabIndex = 0
        UltraTab53.TabPage = Me.UltraTabPageControl21
        UltraTab53.Text = "Základní informace"
        UltraTab54.TabPage = Me.UltraTabPageControl19
        UltraTab54.Text = "Odběratel"
        UltraTab55.TabPage = Me.UltraTabPageControl20
        UltraTab55.Text = "Souhrn DPH"
        UltraTab56.TabPage = Me.UltraTabPageControl22
        UltraTab56.Text = "Grafika"
        Me.UltraTabControl6.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab53, UltraTab54, UltraTab55, UltraTab56})
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(359, 356)
        '
        'RichTextBoxSyntaxHighligt9
        '
        Me.RichTextBoxSyntaxHighligt9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt9.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt9.Name = "RichTextBoxSyntaxHighligt9"
        Me.RichTextBoxSyntaxHighligt9.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt9.TabIndex = 127
        Me.RichTextBoxSyntaxHighligt9.Text = ""
        Me.RichTextBoxSyntaxHighligt9.WordWrap = False
        '
        'UltraLabel30
        '
        Me.UltraLabel30.AutoSize = True
        Me.UltraLabel30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel30.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(50, 14)
    End Sub

End Class
End Namespace
