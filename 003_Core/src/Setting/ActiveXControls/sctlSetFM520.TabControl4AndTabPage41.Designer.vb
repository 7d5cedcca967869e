Namespace Setting.ActiveXControls
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        '
        'UltraLabel50
        '
        Me.UltraLabel50.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel50.TabIndex = 117
        Me.UltraLabel50.Text = "text před :"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.NumericUpDown21)
        Me.GroupBox15.Controls.Add(Me.Label65)
        Me.GroupBox15.Controls.Add(Me.Label66)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox15.Controls.Add(Me.Label67)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox15.Controls.Add(Me.Label68)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown24)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown25)
        Me.GroupBox15.Controls.Add(Me.Label69)
        Me.GroupBox15.Controls.Add(Me.Label70)
        Me.GroupBox15.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox15.TabIndex = 115
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Ostatní nastavení"
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown21.TabIndex = 32
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(10, 145)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(168, 13)
        Me.Label65.TabIndex = 31
        Me.Label65.Text = "Po tisku posunout o počet řádků :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(266, 119)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 13)
        Me.Label66.TabIndex = 30
        Me.Label66.Text = "ms"
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.Location = New System.Drawing.Point(195, 114)
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown22.TabIndex = 29
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 119)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(183, 13)
        Me.Label67.TabIndex = 28
        Me.Label67.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.Location = New System.Drawing.Point(195, 86)
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown23.TabIndex = 27
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(10, 93)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 13)
        Me.Label68.TabIndex = 26
        Me.Label68.Text = "Délka názvu položky :"
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Location = New System.Drawing.Point(195, 57)
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown24.TabIndex = 25
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Location = New System.Drawing.Point(195, 23)
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown25.TabIndex = 24
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 60)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(179, 13)
        Me.Label69.TabIndex = 23
        Me.Label69.Text = "Zarovnávat částky na počet znaků :"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(10, 30)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(121, 13)
        Me.Label70.TabIndex = 22
        Me.Label70.Text = "Maximální délka řádku :"
        '
        'UltraLabel51
        '
        Me.UltraLabel51.AutoSize = True
        Me.UltraLabel51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel51.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel51.Name = "UltraLabel51"
        Me.UltraLabel51.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel51.TabIndex = 113
        Me.UltraLabel51.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraButton9
        '
        Me.UltraButton9.Location = New System.Drawing.Point(941, 39)
        Me.UltraButton9.Name = "UltraButton9"
        Me.UltraButton9.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton9.TabIndex = 112
        Me.UltraButton9.Text = "Náhled"
        '
        'UltraGroupBox7
        '
        Me.UltraGroupBox7.Controls.Add(Me.UltraTabControl9)
        Me.UltraGroupBox7.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox7.Name = "UltraGroupBox7"
        Me.UltraGroupBox7.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox7.TabIndex = 12
        Me.UltraGroupBox7.Text = "Legenda"
        Me.UltraGroupBox7.WrapText = False
        '
        'UltraTabControl9
        '
        Me.UltraTabControl9.Controls.Add(Me.UltraTabSharedControlsPage11)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl37)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl38)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl39)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl40)
        Me.UltraTabControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl9.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl9.Name = "UltraTabControl9"
        Me.UltraTabControl9.SharedControlsPage = Me.UltraTabSharedControlsPage11
        Me.UltraTabControl9.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl9.TabIndex = 0
        Tab5.TabPage = Me.UltraTabPageControl39
        Tab5.Text = "Základní informace"
        Tab6.TabPage = Me.UltraTabPageControl37
        Tab6.Text = "Odběratel"
        Tab7.TabPage = Me.UltraTabPageControl38
        Tab7.Text = "Souhrn DPH"
        Tab8.TabPage = Me.UltraTabPageControl40
        Tab8.Text = "Grafika"
        Me.UltraTabControl9.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab5, Tab6, Tab7, Tab8})
        '
        'UltraTabSharedControlsPage11
        '
        Me.UltraTabSharedControlsPage11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage11.Name = "UltraTabSharedControlsPage11"
        Me.UltraTabSharedControlsPage11.Size = New System.Drawing.Size(359, 356)
        '
        'RichTextBoxSyntaxHighligt23
        '
        Me.RichTextBoxSyntaxHighligt23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt23.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt23.Name = "RichTextBoxSyntaxHighligt23"
        Me.RichTextBoxSyntaxHighligt23.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt23.TabIndex = 11
        Me.RichTextBoxSyntaxHighligt23.Text = ""
        Me.RichTextBoxSyntaxHighligt23.WordWrap = False
        '
        'UltraLabel52
        '
        Me.UltraLabel52.AutoSize = True
        Me.UltraLabel52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel52.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel52.Name = "UltraLabel52"
        Me.UltraLabel52.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel52.TabIndex = 10
        Me.UltraLabel52.Text = "Záhlaví :"
        '
        'RichTextBoxSyntaxHighligt24
        '
        Me.RichTextBoxSyntaxHighligt24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt24.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt24.Name = "RichTextBoxSyntaxHighligt24"
        Me.RichTextBoxSyntaxHighligt24.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt24.TabIndex = 9
        Me.RichTextBoxSyntaxHighligt24.Text = ""
        Me.RichTextBoxSyntaxHighligt24.WordWrap = False
        '
        'UltraLabel53
        '
        Me.UltraLabel53.AutoSize = True
        Me.UltraLabel53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel53.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel53.Name = "UltraLabel53"
        Me.UltraLabel53.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel53.TabIndex = 8
        Me.UltraLabel53.Text = "Zápatí :"
        '
        'UltraLabel54
        '
        Me.UltraLabel54.AutoSize = True
        Me.UltraLabel54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel54.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel54.Name = "UltraLabel54"
        Me.UltraLabel54.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel54.TabIndex = 6
        Me.UltraLabel54.Text = "Celkový součet :"
        '
        'RichTextBoxSyntaxHighligt25
        '
        Me.RichTextBoxSyntaxHighligt25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt25.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt25.Name = "RichTextBoxSyntaxHighligt25"
        Me.RichTextBoxSyntaxHighligt25.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt25.TabIndex = 5
        Me.RichTextBoxSyntaxHighligt25.Text = ""
        Me.RichTextBoxSyntaxHighligt25.WordWrap = False
        '
        'UltraLabel55
        '
        Me.UltraLabel55.AutoSize = True
        Me.UltraLabel55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel55.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel55.Name = "UltraLabel55"
        Me.UltraLabel55.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel55.TabIndex = 4
        Me.UltraLabel55.Text = "Souhrn DPH :"
        '
        'RichTextBoxSyntaxHighligt26
        '
        Me.RichTextBoxSyntaxHighligt26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt26.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt26.Name = "RichTextBoxSyntaxHighligt26"
        Me.RichTextBoxSyntaxHighligt26.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt26.TabIndex = 3
        Me.RichTextBoxSyntaxHighligt26.Text = ""
        Me.RichTextBoxSyntaxHighligt26.WordWrap = False
        '
        'UltraLabel56
        '
        Me.UltraLabel56.AutoSize = True
        Me.UltraLabel56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel56.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel56.Name = "UltraLabel56"
        Me.UltraLabel56.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel56.TabIndex = 2
        Me.UltraLabel56.Text = "Položky :"
        '
        'UltraTabPageControl41
        '
        Me.UltraTabPageControl41.Controls.Add(Me.UltraLabel57)
        Me.UltraTabPageControl41.Controls.Add(Me.UltraLabel58)
        Me.UltraTabPageControl41.Controls.Add(Me.UltraTextEditor28)
        Me.UltraTabPageControl41.Controls.Add(Me.GroupBox16)
        Me.UltraTabPageControl41.Controls.Add(Me.UltraTextEditor29)
        Me.UltraTabPageControl41.Controls.Add(Me.UltraLabel59)
        Me.UltraTabPageControl41.Controls.Add(Me.UltraButton10)
        Me.UltraTabPageControl41.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl41.Name = "UltraTabPageControl41"
        Me.UltraTabPageControl41.Size = New System.Drawing.Size(196, 77)
        '
        'UltraLabel57
        '
        Me.UltraLabel57.AutoSize = True
        Me.UltraLabel57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel57.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel57.Name = "UltraLabel57"
        Me.UltraLabel57.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel57.TabIndex = 135
        Me.UltraLabel57.Text = "text po :"
        '
        'UltraLabel58
        '
        Me.UltraLabel58.AutoSize = True
        Me.UltraLabel58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel58.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel58.Name = "UltraLabel58"
        Me.UltraLabel58.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel58.TabIndex = 134
        Me.UltraLabel58.Text = "text před :"
        '
        'UltraTextEditor28
        '
        Me.UltraTextEditor28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor28.Location = New System.Drawing.Point(108, 490)
        Me.UltraTextEditor28.MaxLength = 62
        Me.UltraTextEditor28.Name = "UltraTextEditor28"
        Me.UltraTextEditor28.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor28.TabIndex = 133
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.NumericUpDown26)
        Me.GroupBox16.Controls.Add(Me.Label71)
        Me.GroupBox16.Controls.Add(Me.Label72)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown27)
        Me.GroupBox16.Controls.Add(Me.Label73)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown28)
        Me.GroupBox16.Controls.Add(Me.Label74)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown29)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown30)
        Me.GroupBox16.Controls.Add(Me.Label75)
        Me.GroupBox16.Controls.Add(Me.Label76)
        Me.GroupBox16.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox16.TabIndex = 132
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Ostatní nastavení"
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown26.TabIndex = 32
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(10, 145)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(168, 13)
        Me.Label71.TabIndex = 31
        Me.Label71.Text = "Po tisku posunout o počet řádků :"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(266, 119)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(20, 13)
        Me.Label72.TabIndex = 30
        Me.Label72.Text = "ms"
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.Location = New System.Drawing.Point(195, 114)
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown27.TabIndex = 29
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(10, 119)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(183, 13)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Location = New System.Drawing.Point(195, 86)
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown28.TabIndex = 27
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(10, 93)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(112, 13)
        Me.Label74.TabIndex = 26
        Me.Label74.Text = "Délka názvu položky :"
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.Location = New System.Drawing.Point(195, 57)
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown29.TabIndex = 25
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.Location = New System.Drawing.Point(195, 23)
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown30.TabIndex = 24
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(10, 60)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(179, 13)
        Me.Label75.TabIndex = 23
        Me.Label75.Text = "Zarovnávat částky na počet znaků :"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(10, 30)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(121, 13)
        Me.Label76.TabIndex = 22
        Me.Label76.Text = "Maximální délka řádku :"
        '
        'UltraTextEditor29
        '
        Me.UltraTextEditor29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor29.Location = New System.Drawing.Point(108, 460)
        Me.UltraTextEditor29.MaxLength = 62
        Me.UltraTextEditor29.Name = "UltraTextEditor29"
        Me.UltraTextEditor29.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor29.TabIndex = 131
        '
        'UltraLabel59
        '
        Me.UltraLabel59.AutoSize = True
        Me.UltraLabel59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel59.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel59.Name = "UltraLabel59"
        Me.UltraLabel59.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel59.TabIndex = 130
        Me.UltraLabel59.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraButton10
        '
        Me.UltraButton10.Location = New System.Drawing.Point(941, 39)
        Me.UltraButton10.Name = "UltraButton10"
        Me.UltraButton10.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton10.TabIndex = 129
        Me.UltraButton10.Text = "Náhled"
        '
        'UltraGroupBox8
        '
        Me.UltraGroupBox8.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox8.Name = "UltraGroupBox8"
        Me.UltraGroupBox8.Size = New System.Drawing.Size(200, 110)
        Me.UltraGroupBox8.TabIndex = 0
        '
        'UltraTabControl10
        '
        Me.UltraTabControl10.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl10.Name = "UltraTabControl10"
        Me.UltraTabControl10.SharedControlsPage = Me.UltraTabSharedControlsPage12
        Me.UltraTabControl10.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl10.TabIndex = 0
        '
        'UltraTabSharedControlsPage12
        '
        Me.UltraTabSharedControlsPage12.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabSharedControlsPage12.Name = "UltraTabSharedControlsPage12"
        Me.UltraTabSharedControlsPage12.Size = New System.Drawing.Size(196, 77)
        '
        'UltraLabel60
        '
        Me.UltraLabel60.AutoSize = True
        Me.UltraLabel60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel60.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel60.Name = "UltraLabel60"
        Me.UltraLabel60.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel60.TabIndex = 135
        Me.UltraLabel60.Text = "text po :"
        '
        'UltraLabel61
        '
        Me.UltraLabel61.AutoSize = True
        Me.UltraLabel61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel61.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel61.Name = "UltraLabel61"
        Me.UltraLabel61.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel61.TabIndex = 134
        Me.UltraLabel61.Text = "text před :"
        '
        'UltraTextEditor30
        '
        Me.UltraTextEditor30.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor30.Location = New System.Drawing.Point(108, 490)
        Me.UltraTextEditor30.MaxLength = 62
        Me.UltraTextEditor30.Name = "UltraTextEditor30"
        Me.UltraTextEditor30.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor30.TabIndex = 133
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.NumericUpDown31)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown32)
        Me.GroupBox17.Controls.Add(Me.Label79)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown33)
        Me.GroupBox17.Controls.Add(Me.Label80)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown34)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown35)
        Me.GroupBox17.Controls.Add(Me.Label81)
        Me.GroupBox17.Controls.Add(Me.Label82)
        Me.GroupBox17.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox17.TabIndex = 132
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Ostatní nastavení"
        '
        'NumericUpDown31
        '
        Me.NumericUpDown31.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown31.Name = "NumericUpDown31"
        Me.NumericUpDown31.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown31.TabIndex = 32
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(10, 145)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(168, 13)
        Me.Label77.TabIndex = 31
        Me.Label77.Text = "Po tisku posunout o počet řádků :"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(266, 119)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(20, 13)
        Me.Label78.TabIndex = 30
        Me.Label78.Text = "ms"
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.Location = New System.Drawing.Point(195, 114)
        Me.NumericUpDown32.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown32.TabIndex = 29
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(10, 119)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(183, 13)
        Me.Label79.TabIndex = 28
        Me.Label79.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown33
        '
        Me.NumericUpDown33.Location = New System.Drawing.Point(195, 86)
        Me.NumericUpDown33.Name = "NumericUpDown33"
        Me.NumericUpDown33.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown33.TabIndex = 27
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(10, 93)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(112, 13)
        Me.Label80.TabIndex = 26
        Me.Label80.Text = "Délka názvu položky :"
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.Location = New System.Drawing.Point(195, 57)
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown34.TabIndex = 25
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.Location = New System.Drawing.Point(195, 23)
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown35.TabIndex = 24
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(10, 60)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(179, 13)
        Me.Label81.TabIndex = 23
        Me.Label81.Text = "Zarovnávat částky na počet znaků :"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(10, 30)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(121, 13)
        Me.Label82.TabIndex = 22
        Me.Label82.Text = "Maximální délka řádku :"
        '
        'UltraTextEditor31
        '
        Me.UltraTextEditor31.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor31.Location = New System.Drawing.Point(108, 460)
        Me.UltraTextEditor31.MaxLength = 62
        Me.UltraTextEditor31.Name = "UltraTextEditor31"
        Me.UltraTextEditor31.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor31.TabIndex = 131
        '
        'UltraLabel62
        '
        Me.UltraLabel62.AutoSize = True
        Me.UltraLabel62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel62.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel62.Name = "UltraLabel62"
        Me.UltraLabel62.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel62.TabIndex = 130
        Me.UltraLabel62.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraButton11
        '
        Me.UltraButton11.Location = New System.Drawing.Point(941, 39)
        Me.UltraButton11.Name = "UltraButton11"
        Me.UltraButton11.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton11.TabIndex = 129
        Me.UltraButton11.Text = "Náhled"
        '
        'UltraGroupBox9
        '
        Me.UltraGroupBox9.Controls.Add(Me.UltraTabControl11)
        Me.UltraGroupBox9.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox9.Name = "UltraGroupBox9"
        Me.UltraGroupBox9.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox9.TabIndex = 128
        Me.UltraGroupBox9.Text = "Legenda"
        Me.UltraGroupBox9.WrapText = False
        '
        'UltraTabControl11
        '
        Me.UltraTabControl11.Controls.Add(Me.UltraTabSharedControlsPage13)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl43)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl44)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl45)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl46)
        Me.UltraTabControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl11.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl11.Name = "UltraTabControl11"
        Me.UltraTabControl11.SharedControlsPage = Me.UltraTabSharedControlsPage13
        Me.UltraTabControl11.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl11.TabIndex = 0
        Tab2.TabPage = Me.UltraTabPageControl45
        Tab2.Text = "Základní informace"
        Tab3.TabPage = Me.UltraTabPageControl43
        Tab3.Text = "Odběratel"
        Tab4.TabPage = Me.UltraTabPageControl44
        Tab4.Text = "Souhrn DPH"
        Tab1.TabPage = Me.UltraTabPageControl46
        Tab1.Text = "Grafika"
        Me.UltraTabControl11.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab2, Tab3, Tab4, Tab1})
        '
        'UltraTabSharedControlsPage13
        '
        Me.UltraTabSharedControlsPage13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage13.Name = "UltraTabSharedControlsPage13"
        Me.UltraTabSharedControlsPage13.Size = New System.Drawing.Size(359, 356)
        '
        'UltraLabel63
        '
        Me.UltraLabel63.AutoSize = True
        Me.UltraLabel63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel63.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel63.Name = "UltraLabel63"
        Me.UltraLabel63.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel63.TabIndex = 126
        Me.UltraLabel63.Text = "Záhlaví :"
        '
        'UltraLabel64
        '
        Me.UltraLabel64.AutoSize = True
        Me.UltraLabel64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel64.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel64.Name = "UltraLabel64"
        Me.UltraLabel64.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel64.TabIndex = 124
        Me.UltraLabel64.Text = "Zápatí :"
        '
        'UltraLabel65
        '
        Me.UltraLabel65.AutoSize = True
        Me.UltraLabel65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel65.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel65.Name = "UltraLabel65"
        Me.UltraLabel65.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel65.TabIndex = 123
        Me.UltraLabel65.Text = "Celkový součet :"
        '
        'UltraLabel66
        '
        Me.UltraLabel66.AutoSize = True
        Me.UltraLabel66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel66.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel66.Name = "UltraLabel66"
        Me.UltraLabel66.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel66.TabIndex = 121
        Me.UltraLabel66.Text = "Souhrn DPH :"
        '
        'UltraLabel67
        '
        Me.UltraLabel67.AutoSize = True
        Me.UltraLabel67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel67.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel67.Name = "UltraLabel67"
        Me.UltraLabel67.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel67.TabIndex = 119
        Me.UltraLabel67.Text = "Položky :"
        '
        'RichTextBoxSyntaxHighligt27
        '
        Me.RichTextBoxSyntaxHighligt27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt27.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt27.Name = "RichTextBoxSyntaxHighligt27"
        Me.RichTextBoxSyntaxHighligt27.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt27.TabIndex = 127
        Me.RichTextBoxSyntaxHighligt27.Text = ""
        Me.RichTextBoxSyntaxHighligt27.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt28
        '
        Me.RichTextBoxSyntaxHighligt28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt28.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt28.Name = "RichTextBoxSyntaxHighligt28"
        Me.RichTextBoxSyntaxHighligt28.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt28.TabIndex = 125
        Me.RichTextBoxSyntaxHighligt28.Text = ""
        Me.RichTextBoxSyntaxHighligt28.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt29
        '
        Me.RichTextBoxSyntaxHighligt29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt29.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt29.Name = "RichTextBoxSyntaxHighligt29"
        Me.RichTextBoxSyntaxHighligt29.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt29.TabIndex = 122
        Me.RichTextBoxSyntaxHighligt29.Text = ""
        Me.RichTextBoxSyntaxHighligt29.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt30
        '
        Me.RichTextBoxSyntaxHighligt30.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt30.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt30.Name = "RichTextBoxSyntaxHighligt30"
        Me.RichTextBoxSyntaxHighligt30.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt30.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt30.Text = ""
        Me.RichTextBoxSyntaxHighligt30.WordWrap = False
        '
        'sctlSetFM520
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "sctlSetFM520"
        Me.Size = New System.Drawing.Size(1045, 725)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.txtZakladniInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.txtAdresy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.txtSouhrnDPH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.txtGrafika, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.txtZakladniInfoKopie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtAdresyKopie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.txtSouhrnDPHKopie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl11.PerformLayout()
        CType(Me.txtGrafikaKopie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl48.ResumeLayout(False)
        Me.UltraTabPageControl48.PerformLayout()
        CType(Me.txtZakladniInfoStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl42.ResumeLayout(False)
        Me.UltraTabPageControl42.PerformLayout()
        CType(Me.txtAdresyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl47.ResumeLayout(False)
        Me.UltraTabPageControl47.PerformLayout()
        CType(Me.txtSouhrnDPHStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl49.ResumeLayout(False)
        Me.UltraTabPageControl49.PerformLayout()
        CType(Me.txtGrafikaStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.set_Ctecka_Fill_Panel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtVolnytext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.nmTimeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHandshake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboParity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBaud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtTretiRidiciZnak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDruhyRidiciZnak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrvniRidiciZnak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPocetRidicichZnaku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPosunPocetRadku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmImpulzOtevreniZasuvky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDelkaPolozky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtTřetíRidiciZnakKopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDruhýRidiciZnakKopie, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

#End Region

End Class
End Namespace
