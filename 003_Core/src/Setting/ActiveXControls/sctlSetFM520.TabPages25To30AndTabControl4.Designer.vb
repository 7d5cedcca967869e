Namespace Setting.ActiveXControls
Partial Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Label47.Size = New System.Drawing.Size(20, 13)
        Label47.TabIndex = 30
        Label47.Text = "ms"
        NumericUpDown12.Location = New System.Drawing.Point(195, 114)
        NumericUpDown12.Maximum = 255
        NumericUpDown12.Name = "NumericUpDown12"
        NumericUpDown12.Size = New System.Drawing.Size(65, 20)
        NumericUpDown12.TabIndex = 29
        Label48.AutoSize = True
        Label48.Location = New System.Drawing.Point(10, 119)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(183, 13)
        Label48.TabIndex = 28
        Label48.Text = "Délka impulzu pro otevření zásuvky :"
        NumericUpDown13.Location = New System.Drawing.Point(195, 86)
        NumericUpDown13.Name = "NumericUpDown13"
        NumericUpDown13.Size = New System.Drawing.Size(65, 20)
        NumericUpDown13.TabIndex = 27
        Label49.AutoSize = True
        Label49.Location = New System.Drawing.Point(10, 93)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(112, 13)
        Label49.TabIndex = 26
        Label49.Text = "Délka názvu položky :"
        NumericUpDown14.Location = New System.Drawing.Point(195, 57)
        NumericUpDown14.Name = "NumericUpDown14"
        NumericUpDown14.Size = New System.Drawing.Size(65, 20)
        NumericUpDown14.TabIndex = 25
        NumericUpDown15.Location = New System.Drawing.Point(195, 23)
        NumericUpDown15.Name = "NumericUpDown15"
        NumericUpDown15.Size = New System.Drawing.Size(65, 20)
        NumericUpDown15.TabIndex = 24
        Label50.AutoSize = True
        Label50.Location = New System.Drawing.Point(10, 60)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(179, 13)
        Label50.TabIndex = 23
        Label50.Text = "Zarovnávat částky na počet znaků :"
        Label51.AutoSize = True
        Label51.Location = New System.Drawing.Point(10, 30)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(121, 13)
        Label51.TabIndex = 22
        Label51.Text = "Maximální délka řádku :"
        UltraLabel35.AutoSize = True
        UltraLabel35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel35.Location = New System.Drawing.Point(108, 440)
        UltraLabel35.Name = "UltraLabel35"
        UltraLabel35.Size = New System.Drawing.Size(428, 14)
        UltraLabel35.TabIndex = 113
        UltraLabel35.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        UltraButton6.Location = New System.Drawing.Point(941, 39)
        UltraButton6.Name = "UltraButton6"
        UltraButton6.Size = New System.Drawing.Size(75, 23)
        UltraButton6.TabIndex = 112
        UltraButton6.Text = "Náhled"
        UltraGroupBox5.Controls.Add(Me.UltraTabControl7)
        UltraGroupBox5.Location = New System.Drawing.Point(566, 23)
        UltraGroupBox5.Name = "UltraGroupBox5"
        UltraGroupBox5.Size = New System.Drawing.Size(369, 401)
        UltraGroupBox5.TabIndex = 12
        UltraGroupBox5.Text = "Legenda"
        UltraGroupBox5.WrapText = False
        UltraTabControl7.Controls.Add(Me.UltraTabSharedControlsPage8)
        UltraTabControl7.Controls.Add(Me.UltraTabPageControl26)
        UltraTabControl7.Controls.Add(Me.UltraTabPageControl27)
        UltraTabControl7.Controls.Add(Me.UltraTabPageControl28)
        UltraTabControl7.Controls.Add(Me.UltraTabPageControl29)
        UltraTabControl7.Dock = System.Windows.Forms.DockStyle.Fill
        UltraTabControl7.Location = New System.Drawing.Point(3, 16)
        UltraTabControl7.Name = "UltraTabControl7"
        UltraTabControl7.SharedControlsPage = Me.UltraTabSharedControlsPage8
        UltraTabControl7.Size = New System.Drawing.Size(363, 382)
        UltraTabControl7.TabIndex = 0
        UltraTab13.TabPage = Me.UltraTabPageControl28
        UltraTab13.Text = "Základní informace"
        UltraTab14.TabPage = Me.UltraTabPageControl26
        UltraTab14.Text = "Odběratel"
        UltraTab15.TabPage = Me.UltraTabPageControl27
        UltraTab15.Text = "Souhrn DPH"
        UltraTab16.TabPage = Me.UltraTabPageControl29
        UltraTab16.Text = "Grafika"
        Me.UltraTabControl7.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab13, UltraTab14, UltraTab15, UltraTab16})
        UltraTabSharedControlsPage8.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage8.Name = "UltraTabSharedControlsPage8"
        UltraTabSharedControlsPage8.Size = New System.Drawing.Size(359, 356)
        RichTextBoxSyntaxHighligt13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt13.Location = New System.Drawing.Point(8, 23)
        RichTextBoxSyntaxHighligt13.Name = "RichTextBoxSyntaxHighligt13"
        RichTextBoxSyntaxHighligt13.Size = New System.Drawing.Size(511, 169)
        RichTextBoxSyntaxHighligt13.TabIndex = 11
        RichTextBoxSyntaxHighligt13.Text = ""
        RichTextBoxSyntaxHighligt13.WordWrap = False
        UltraLabel36.AutoSize = True
        UltraLabel36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel36.Location = New System.Drawing.Point(8, 3)
        UltraLabel36.Name = "UltraLabel36"
        UltraLabel36.Size = New System.Drawing.Size(50, 14)
        UltraLabel36.TabIndex = 10
        UltraLabel36.Text = "Záhlaví :"
        RichTextBoxSyntaxHighligt14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt14.Location = New System.Drawing.Point(8, 537)
        RichTextBoxSyntaxHighligt14.Name = "RichTextBoxSyntaxHighligt14"
        RichTextBoxSyntaxHighligt14.Size = New System.Drawing.Size(511, 96)
        RichTextBoxSyntaxHighligt14.TabIndex = 9
        RichTextBoxSyntaxHighligt14.Text = ""
        RichTextBoxSyntaxHighligt14.WordWrap = False
        UltraLabel37.AutoSize = True
        UltraLabel37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel37.Location = New System.Drawing.Point(8, 517)
        UltraLabel37.Name = "UltraLabel37"
        UltraLabel37.Size = New System.Drawing.Size(44, 14)
        UltraLabel37.TabIndex = 8
        UltraLabel37.Text = "Zápatí :"
        UltraLabel38.AutoSize = True
        UltraLabel38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel38.Location = New System.Drawing.Point(8, 440)
        UltraLabel38.Name = "UltraLabel38"
        UltraLabel38.Size = New System.Drawing.Size(94, 14)
        UltraLabel38.TabIndex = 6
        UltraLabel38.Text = "Celkový součet :"
        RichTextBoxSyntaxHighligt15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt15.Location = New System.Drawing.Point(8, 328)
        RichTextBoxSyntaxHighligt15.Name = "RichTextBoxSyntaxHighligt15"
        RichTextBoxSyntaxHighligt15.Size = New System.Drawing.Size(511, 96)
        RichTextBoxSyntaxHighligt15.TabIndex = 5
        RichTextBoxSyntaxHighligt15.Text = ""
        RichTextBoxSyntaxHighligt15.WordWrap = False
        UltraLabel39.AutoSize = True
        UltraLabel39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel39.Location = New System.Drawing.Point(8, 309)
        UltraLabel39.Name = "UltraLabel39"
        UltraLabel39.Size = New System.Drawing.Size(78, 14)
        UltraLabel39.TabIndex = 4
        UltraLabel39.Text = "Souhrn DPH :"
        RichTextBoxSyntaxHighligt16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt16.Location = New System.Drawing.Point(8, 235)
        RichTextBoxSyntaxHighligt16.Name = "RichTextBoxSyntaxHighligt16"
        RichTextBoxSyntaxHighligt16.Size = New System.Drawing.Size(511, 59)
        RichTextBoxSyntaxHighligt16.TabIndex = 3
        RichTextBoxSyntaxHighligt16.Text = ""
        RichTextBoxSyntaxHighligt16.WordWrap = False
        UltraLabel40.AutoSize = True
        UltraLabel40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel40.Location = New System.Drawing.Point(8, 215)
        UltraLabel40.Name = "UltraLabel40"
        UltraLabel40.Size = New System.Drawing.Size(54, 14)
        UltraLabel40.TabIndex = 2
        UltraLabel40.Text = "Položky :"
        UltraTabPageControl30.Controls.Add(Me.UltraLabel41)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel42)
        UltraTabPageControl30.Controls.Add(Me.UltraTextEditor17)
        UltraTabPageControl30.Controls.Add(Me.GroupBox12)
        UltraTabPageControl30.Controls.Add(Me.UltraTextEditor18)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel43)
        UltraTabPageControl30.Controls.Add(Me.UltraButton7)
        UltraTabPageControl30.Controls.Add(Me.UltraGroupBox6)
        UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt17)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel44)
        UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt18)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel45)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel46)
        UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt19)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel47)
        UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt20)
        UltraTabPageControl30.Controls.Add(Me.UltraLabel48)
        UltraTabPageControl30.Location = New System.Drawing.Point(2, 24)
        UltraTabPageControl30.Name = "UltraTabPageControl30"
        UltraTabPageControl30.Size = New System.Drawing.Size(1041, 699)
        UltraLabel41.AutoSize = True
        UltraLabel41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel41.Location = New System.Drawing.Point(47, 489)
        UltraLabel41.Name = "UltraLabel41"
        UltraLabel41.Size = New System.Drawing.Size(44, 14)
        UltraLabel41.TabIndex = 135
        UltraLabel41.Text = "text po :"
        UltraLabel42.AutoSize = True
        UltraLabel42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel42.Location = New System.Drawing.Point(47, 464)
        UltraLabel42.Name = "UltraLabel42"
        UltraLabel42.Size = New System.Drawing.Size(55, 14)
        UltraLabel42.TabIndex = 134
        UltraLabel42.Text = "text před :"
        UltraTextEditor17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraTextEditor17.Location = New System.Drawing.Point(108, 490)
        UltraTextEditor17.MaxLength = 62
        UltraTextEditor17.Name = "UltraTextEditor17"
        UltraTextEditor17.Size = New System.Drawing.Size(411, 21)
        UltraTextEditor17.TabIndex = 133
        GroupBox12.Controls.Add(Me.NumericUpDown16)
        GroupBox12.Controls.Add(Me.Label52)
        GroupBox12.Controls.Add(Me.Label53)
        GroupBox12.Controls.Add(Me.NumericUpDown17)
        GroupBox12.Controls.Add(Me.Label54)
        GroupBox12.Controls.Add(Me.NumericUpDown18)
        GroupBox12.Controls.Add(Me.Label55)
        GroupBox12.Controls.Add(Me.NumericUpDown19)
        GroupBox12.Controls.Add(Me.NumericUpDown20)
        GroupBox12.Controls.Add(Me.Label56)
        GroupBox12.Controls.Add(Me.Label57)
        GroupBox12.Location = New System.Drawing.Point(566, 460)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New System.Drawing.Size(364, 173)
        GroupBox12.TabIndex = 132
        GroupBox12.TabStop = False
        GroupBox12.Text = "Ostatní nastavení"
        NumericUpDown16.Location = New System.Drawing.Point(195, 140)
        NumericUpDown16.Name = "NumericUpDown16"
        NumericUpDown16.Size = New System.Drawing.Size(65, 20)
        NumericUpDown16.TabIndex = 32
        Label52.AutoSize = True
        Label52.Location = New System.Drawing.Point(10, 145)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(168, 13)
        Label52.TabIndex = 31
        Label52.Text = "Po tisku posunout o počet řádků :"
        Label53.AutoSize = True
        Label53.Location = New System.Drawing.Point(266, 119)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(20, 13)
        Label53.TabIndex = 30
        Label53.Text = "ms"
        NumericUpDown17.Location = New System.Drawing.Point(195, 114)
        NumericUpDown17.Maximum = 255
        NumericUpDown17.Name = "NumericUpDown17"
        NumericUpDown17.Size = New System.Drawing.Size(65, 20)
        NumericUpDown17.TabIndex = 29
        Label54.AutoSize = True
        Label54.Location = New System.Drawing.Point(10, 119)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(183, 13)
        Label54.TabIndex = 28
        Label54.Text = "Délka impulzu pro otevření zásuvky :"
        NumericUpDown18.Location = New System.Drawing.Point(195, 86)
        NumericUpDown18.Name = "NumericUpDown18"
        NumericUpDown18.Size = New System.Drawing.Size(65, 20)
        NumericUpDown18.TabIndex = 27
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(10, 93)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(112, 13)
        Label55.TabIndex = 26
        Label55.Text = "Délka názvu položky :"
        NumericUpDown19.Location = New System.Drawing.Point(195, 57)
        NumericUpDown19.Name = "NumericUpDown19"
        NumericUpDown19.Size = New System.Drawing.Size(65, 20)
        NumericUpDown19.TabIndex = 25
        NumericUpDown20.Location = New System.Drawing.Point(195, 23)
        NumericUpDown20.Name = "NumericUpDown20"
        NumericUpDown20.Size = New System.Drawing.Size(65, 20)
        NumericUpDown20.TabIndex = 24
        Label56.AutoSize = True
        Label56.Location = New System.Drawing.Point(10, 60)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(179, 13)
        Label56.TabIndex = 23
        Label56.Text = "Zarovnávat částky na počet znaků :"
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(10, 30)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(121, 13)
        Label57.TabIndex = 22
        Label57.Text = "Maximální délka řádku :"
        UltraTextEditor18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraTextEditor18.Location = New System.Drawing.Point(108, 460)
        UltraTextEditor18.MaxLength = 62
        UltraTextEditor18.Name = "UltraTextEditor18"
        UltraTextEditor18.Size = New System.Drawing.Size(411, 21)
        UltraTextEditor18.TabIndex = 131
        UltraLabel43.AutoSize = True
        UltraLabel43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel43.Location = New System.Drawing.Point(108, 440)
        UltraLabel43.Name = "UltraLabel43"
        UltraLabel43.Size = New System.Drawing.Size(428, 14)
        UltraLabel43.TabIndex = 130
        UltraLabel43.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        UltraButton7.Location = New System.Drawing.Point(941, 39)
        UltraButton7.Name = "UltraButton7"
        UltraButton7.Size = New System.Drawing.Size(75, 23)
        UltraButton7.TabIndex = 129
        UltraButton7.Text = "Náhled"
        UltraGroupBox6.Controls.Add(Me.UltraTabControl8)
        UltraGroupBox6.Location = New System.Drawing.Point(566, 23)
        UltraGroupBox6.Name = "UltraGroupBox6"
        UltraGroupBox6.Size = New System.Drawing.Size(369, 401)
        UltraGroupBox6.TabIndex = 128
        UltraGroupBox6.Text = "Legenda"
        UltraGroupBox6.WrapText = False
        UltraTabControl8.Controls.Add(Me.UltraTabSharedControlsPage9)
        UltraTabControl8.Controls.Add(Me.UltraTabPageControl31)
        UltraTabControl8.Controls.Add(Me.UltraTabPageControl32)
        UltraTabControl8.Controls.Add(Me.UltraTabPageControl33)
        UltraTabControl8.Controls.Add(Me.UltraTabPageControl34)
        UltraTabControl8.Dock = System.Windows.Forms.DockStyle.Fill
        UltraTabControl8.Location = New System.Drawing.Point(3, 16)
        UltraTabControl8.Name = "UltraTabControl8"
        UltraTabControl8.SharedControlsPage = Me.UltraTabSharedControlsPage9
        UltraTabControl8.Size = New System.Drawing.Size(363, 382)
        UltraTabControl8.TabIndex = 0
        UltraTab17.TabPage = Me.UltraTabPageControl33
        UltraTab17.Text = "Základní informace"
        UltraTab18.TabPage = Me.UltraTabPageControl31
        UltraTab18.Text = "Odběratel"
        UltraTab19.TabPage = Me.UltraTabPageControl32
        UltraTab19.Text = "Souhrn DPH"
        UltraTab20.TabPage = Me.UltraTabPageControl34
        UltraTab20.Text = "Grafika"
        Me.UltraTabControl8.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab17, UltraTab18, UltraTab19, UltraTab20})
        UltraTabSharedControlsPage9.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage9.Name = "UltraTabSharedControlsPage9"
        UltraTabSharedControlsPage9.Size = New System.Drawing.Size(359, 356)
        RichTextBoxSyntaxHighligt17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt17.Location = New System.Drawing.Point(8, 23)
        RichTextBoxSyntaxHighligt17.Name = "RichTextBoxSyntaxHighligt17"
        RichTextBoxSyntaxHighligt17.Size = New System.Drawing.Size(511, 169)
        RichTextBoxSyntaxHighligt17.TabIndex = 127
        RichTextBoxSyntaxHighligt17.Text = ""
        RichTextBoxSyntaxHighligt17.WordWrap = False
        UltraLabel44.AutoSize = True
        UltraLabel44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel44.Location = New System.Drawing.Point(8, 3)
        UltraLabel44.Name = "UltraLabel44"
        UltraLabel44.Size = New System.Drawing.Size(50, 14)
        UltraLabel44.TabIndex = 126
        UltraLabel44.Text = "Záhlaví :"
        RichTextBoxSyntaxHighligt18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt18.Location = New System.Drawing.Point(8, 537)
        RichTextBoxSyntaxHighligt18.Name = "RichTextBoxSyntaxHighligt18"
        RichTextBoxSyntaxHighligt18.Size = New System.Drawing.Size(511, 96)
        RichTextBoxSyntaxHighligt18.TabIndex = 125
        RichTextBoxSyntaxHighligt18.Text = ""
        RichTextBoxSyntaxHighligt18.WordWrap = False
        UltraLabel45.AutoSize = True
        UltraLabel45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel45.Location = New System.Drawing.Point(8, 517)
        UltraLabel45.Name = "UltraLabel45"
        UltraLabel45.Size = New System.Drawing.Size(44, 14)
        UltraLabel45.TabIndex = 124
        UltraLabel45.Text = "Zápatí :"
        UltraLabel46.AutoSize = True
        UltraLabel46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel46.Location = New System.Drawing.Point(8, 440)
        UltraLabel46.Name = "UltraLabel46"
        UltraLabel46.Size = New System.Drawing.Size(94, 14)
        UltraLabel46.TabIndex = 123
        UltraLabel46.Text = "Celkový součet :"
        RichTextBoxSyntaxHighligt19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt19.Location = New System.Drawing.Point(8, 328)
        RichTextBoxSyntaxHighligt19.Name = "RichTextBoxSyntaxHighligt19"
        RichTextBoxSyntaxHighligt19.Size = New System.Drawing.Size(511, 96)
        RichTextBoxSyntaxHighligt19.TabIndex = 122
        RichTextBoxSyntaxHighligt19.Text = ""
        RichTextBoxSyntaxHighligt19.WordWrap = False
        UltraLabel47.AutoSize = True
        UltraLabel47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel47.Location = New System.Drawing.Point(8, 309)
        UltraLabel47.Name = "UltraLabel47"
        UltraLabel47.Size = New System.Drawing.Size(78, 14)
        UltraLabel47.TabIndex = 121
        UltraLabel47.Text = "Souhrn DPH :"
        RichTextBoxSyntaxHighligt20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt20.Location = New System.Drawing.Point(8, 235)
        RichTextBoxSyntaxHighligt20.Name = "RichTextBoxSyntaxHighligt20"
        RichTextBoxSyntaxHighligt20.Size = New System.Drawing.Size(511, 59)
        RichTextBoxSyntaxHighligt20.TabIndex = 120
        RichTextBoxSyntaxHighligt20.Text = ""
        RichTextBoxSyntaxHighligt20.WordWrap = False
        UltraLabel48.AutoSize = True
        UltraLabel48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel48.Location = New System.Drawing.Point(8, 215)
        UltraLabel48.Name = "UltraLabel48"
        UltraLabel48.Size = New System.Drawing.Size(54, 14)
        UltraLabel48.TabIndex = 119
        UltraLabel48.Text = "Položky :"
        UltraTabControl4.Controls.Add(Me.UltraTabSharedControlsPage10)
        UltraTabControl4.Controls.Add(Me.UltraTabPageControl35)
        UltraTabControl4.Controls.Add(Me.UltraTabPageControl36)
        UltraTabControl4.Location = New System.Drawing.Point(8, 8)
        UltraTabControl4.Name = "UltraTabControl4"
        UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage10
        UltraTabControl4.Size = New System.Drawing.Size(200, 100)
        UltraTabControl4.TabIndex = 0
        UltraTabSharedControlsPage10.Location = New System.Drawing.Point(2, 21)
        UltraTabSharedControlsPage10.Name = "UltraTabSharedControlsPage10"
        UltraTabSharedControlsPage10.Size = New System.Drawing.Size(196, 77)
        UltraTabPageControl35.Controls.Add(Me.Panel3)
        UltraTabPageControl35.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl35.Name = "UltraTabPageControl35"
        UltraTabPageControl35.Size = New System.Drawing.Size(1037, 673)
        Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Panel3.Controls.Add(Me.UltraCheckEditor3)
        Panel3.Controls.Add(Me.GroupBox13)
        Panel3.Controls.Add(Me.GroupBox14)
        Panel3.Cursor = System.Windows.Forms.Cursors.Default
        Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Panel3.Location = New System.Drawing.Point(0, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(1037, 673)
        Panel3.TabIndex = 1
        UltraCheckEditor3.Location = New System.Drawing.Point(13, 13)
        UltraCheckEditor3.Name = "UltraCheckEditor3"
        UltraCheckEditor3.Size = New System.Drawing.Size(1005, 20)
        UltraCheckEditor3.TabIndex = 110
        UltraCheckEditor3.Text = "K tomuto počítačí je připojen fiskální modul"
        GroupBox13.Controls.Add(Me.UltraButton8)
        GroupBox13.Controls.Add(Me.UltraTextEditor23)
        GroupBox13.Location = New System.Drawing.Point(250, 39)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New System.Drawing.Size(330, 92)
        GroupBox13.TabIndex = 22
        GroupBox13.TabStop = False
        GroupBox13.Text = "Test komunikace"
        UltraButton8.Location = New System.Drawing.Point(240, 56)
        UltraButton8.Name = "UltraButton8"
        UltraButton8.Size = New System.Drawing.Size(75, 23)
        UltraButton8.TabIndex = 111
        UltraButton8.Text = "Tisk"
        UltraTextEditor23.Location = New System.Drawing.Point(13, 26)
        UltraTextEditor23.Name = "UltraTextEditor23"
        UltraTextEditor23.Size = New System.Drawing.Size(302, 21)
        UltraTextEditor23.TabIndex = 23
        UltraTextEditor23.Text = "Testovací text"
        GroupBox14.Controls.Add(Me.UltraNumericEditor3)
        GroupBox14.Controls.Add(Me.Label58)
        GroupBox14.Controls.Add(Me.Label59)
        GroupBox14.Controls.Add(Me.UltraComboEditor13)
        GroupBox14.Controls.Add(Me.Label60)
        GroupBox14.Controls.Add(Me.UltraComboEditor14)
        GroupBox14.Controls.Add(Me.Label61)
        GroupBox14.Controls.Add(Me.UltraComboEditor15)
        GroupBox14.Controls.Add(Me.Label62)
        GroupBox14.Controls.Add(Me.Label63)
        GroupBox14.Controls.Add(Me.UltraComboEditor16)
        GroupBox14.Controls.Add(Me.Label64)
        GroupBox14.Controls.Add(Me.UltraComboEditor17)
        GroupBox14.Controls.Add(Me.UltraComboEditor18)
        GroupBox14.Location = New System.Drawing.Point(8, 42)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(225, 303)
        GroupBox14.TabIndex = 12
        GroupBox14.TabStop = False
        GroupBox14.Text = "Nastavení portu"
        UltraNumericEditor3.Location = New System.Drawing.Point(128, 249)
        UltraNumericEditor3.MinValue = 0
        UltraNumericEditor3.Name = "UltraNumericEditor3"
        UltraNumericEditor3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraNumericEditor3.Size = New System.Drawing.Size(76, 21)
        UltraNumericEditor3.TabIndex = 23
        Label58.AutoSize = True
        Label58.Location = New System.Drawing.Point(7, 249)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(113, 13)
        Label58.TabIndex = 22
        Label58.Text = "TimeOut Interval (ms) :"
        Label59.AutoSize = True
        Label59.Location = New System.Drawing.Point(7, 219)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(70, 13)
        Label59.TabIndex = 21
        Label59.Text = "Řízení toku :"
        UltraComboEditor13.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor13.Location = New System.Drawing.Point(128, 210)
        UltraComboEditor13.Name = "UltraComboEditor13"
        UltraComboEditor13.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor13.TabIndex = 20
        Label60.AutoSize = True
        Label60.Location = New System.Drawing.Point(6, 179)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(67, 13)
        Label60.TabIndex = 19
        Label60.Text = "Datové bity :"
        UltraComboEditor14.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor14.Location = New System.Drawing.Point(128, 170)
        UltraComboEditor14.Name = "UltraComboEditor14"
        UltraComboEditor14.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor14.TabIndex = 14
        Label61.AutoSize = True
        Label61.Location = New System.Drawing.Point(7, 139)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(84, 13)
        Label61.TabIndex = 18
        Label61.Text = "Počet stop bitů :"
        UltraComboEditor15.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor15.Location = New System.Drawing.Point(128, 130)
        UltraComboEditor15.Name = "UltraComboEditor15"
        UltraComboEditor15.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor15.TabIndex = 13
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(6, 98)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(40, 13)
        Label62.TabIndex = 17
        Label62.Text = "Parita :"
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(6, 58)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(88, 13)
        Label63.TabIndex = 16
        Label63.Text = "Bity za sekundu :"
        UltraComboEditor16.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor16.Location = New System.Drawing.Point(128, 89)
        UltraComboEditor16.Name = "UltraComboEditor16"
        UltraComboEditor16.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor16.TabIndex = 12
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(6, 18)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(32, 13)
        Label64.TabIndex = 15
        Label64.Text = "Port :"
        UltraComboEditor17.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor17.Location = New System.Drawing.Point(128, 54)
        UltraComboEditor17.Name = "UltraComboEditor17"
        UltraComboEditor17.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor17.TabIndex = 11
        UltraComboEditor18.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        UltraComboEditor18.Location = New System.Drawing.Point(128, 18)
        UltraComboEditor18.Name = "UltraComboEditor18"
        UltraComboEditor18.Size = New System.Drawing.Size(76, 21)
        UltraComboEditor18.TabIndex = 10
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt21)
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt22)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel49)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel50)
        UltraTabPageControl36.Controls.Add(Me.GroupBox15)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel51)
        UltraTabPageControl36.Controls.Add(Me.UltraButton9)
        UltraTabPageControl36.Controls.Add(Me.UltraGroupBox7)
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt23)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel52)
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt24)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel53)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel54)
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt25)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel55)
        UltraTabPageControl36.Controls.Add(Me.RichTextBoxSyntaxHighligt26)
        UltraTabPageControl36.Controls.Add(Me.UltraLabel56)
        UltraTabPageControl36.Location = New System.Drawing.Point(2, 24)
        UltraTabPageControl36.Name = "UltraTabPageControl36"
        UltraTabPageControl36.Size = New System.Drawing.Size(1037, 673)
        RichTextBoxSyntaxHighligt21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt21.Location = New System.Drawing.Point(98, 490)
        RichTextBoxSyntaxHighligt21.Multiline = False
        RichTextBoxSyntaxHighligt21.Name = "RichTextBoxSyntaxHighligt21"
        RichTextBoxSyntaxHighligt21.Size = New System.Drawing.Size(421, 18)
        RichTextBoxSyntaxHighligt21.TabIndex = 120
        RichTextBoxSyntaxHighligt21.Text = ""
        RichTextBoxSyntaxHighligt21.WordWrap = False
        RichTextBoxSyntaxHighligt22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        RichTextBoxSyntaxHighligt22.Location = New System.Drawing.Point(98, 462)
        RichTextBoxSyntaxHighligt22.Multiline = False
        RichTextBoxSyntaxHighligt22.Name = "RichTextBoxSyntaxHighligt22"
        RichTextBoxSyntaxHighligt22.Size = New System.Drawing.Size(421, 18)
        RichTextBoxSyntaxHighligt22.TabIndex = 119
        RichTextBoxSyntaxHighligt22.Text = ""
        RichTextBoxSyntaxHighligt22.WordWrap = False
        UltraLabel49.AutoSize = True
        UltraLabel49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel49.Location = New System.Drawing.Point(47, 489)
        UltraLabel49.Name = "UltraLabel49"
        UltraLabel49.Size = New System.Drawing.Size(44, 14)
        UltraLabel49.TabIndex = 118
        UltraLabel49.Text = "text po :"
        UltraLabel50.AutoSize = True
        UltraLabel50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraLabel50.Location = New System.Drawing.Point(47, 464)
        UltraLabel50.Name = "UltraLabel50"
    End Sub

End Class
End Namespace
