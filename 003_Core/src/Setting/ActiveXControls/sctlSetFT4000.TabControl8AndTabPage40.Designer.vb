Namespace Setting.ActiveXControls
Partial Public Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab25 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.NumericUpDown20.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown20.TabIndex = 25
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(7, 23)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(179, 13)
        Me.Label69.TabIndex = 23
        Me.Label69.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel43
        '
        Me.UltraLabel43.AutoSize = True
        Me.UltraLabel43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel43.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel43.Name = "UltraLabel43"
        Me.UltraLabel43.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel43.TabIndex = 113
        Me.UltraLabel43.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox6
        '
        Me.UltraGroupBox6.Controls.Add(Me.UltraTabControl9)
        Me.UltraGroupBox6.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox6.Name = "UltraGroupBox6"
        Me.UltraGroupBox6.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox6.TabIndex = 12
        Me.UltraGroupBox6.Text = "Legenda"
        Me.UltraGroupBox6.WrapText = False
        '
        'UltraTabControl9
        '
        Me.UltraTabControl9.Controls.Add(Me.UltraTabSharedControlsPage9)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl31)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl32)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl33)
        Me.UltraTabControl9.Controls.Add(Me.UltraTabPageControl34)
        Me.UltraTabControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl9.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl9.Name = "UltraTabControl9"
        Me.UltraTabControl9.SharedControlsPage = Me.UltraTabSharedControlsPage9
        Me.UltraTabControl9.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl9.TabIndex = 0
        UltraTab10.TabPage = Me.UltraTabPageControl33
        UltraTab10.Text = "Základní informace"
        UltraTab16.TabPage = Me.UltraTabPageControl31
        UltraTab16.Text = "Odběratel"
        UltraTab17.TabPage = Me.UltraTabPageControl32
        UltraTab17.Text = "Souhrn DPH"
        UltraTab18.TabPage = Me.UltraTabPageControl34
        UltraTab18.Text = "Grafika"
        Me.UltraTabControl9.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab10, UltraTab16, UltraTab17, UltraTab18})
        '
        'UltraTabSharedControlsPage9
        '
        Me.UltraTabSharedControlsPage9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage9.Name = "UltraTabSharedControlsPage9"
        Me.UltraTabSharedControlsPage9.Size = New System.Drawing.Size(359, 356)
        '
        'RichTextBoxSyntaxHighligt17
        '
        Me.RichTextBoxSyntaxHighligt17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt17.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt17.Name = "RichTextBoxSyntaxHighligt17"
        Me.RichTextBoxSyntaxHighligt17.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt17.TabIndex = 11
        Me.RichTextBoxSyntaxHighligt17.Text = ""
        Me.RichTextBoxSyntaxHighligt17.WordWrap = False
        '
        'UltraLabel44
        '
        Me.UltraLabel44.AutoSize = True
        Me.UltraLabel44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel44.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel44.Name = "UltraLabel44"
        Me.UltraLabel44.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel44.TabIndex = 10
        Me.UltraLabel44.Text = "Záhlaví :"
        '
        'RichTextBoxSyntaxHighligt18
        '
        Me.RichTextBoxSyntaxHighligt18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt18.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt18.Name = "RichTextBoxSyntaxHighligt18"
        Me.RichTextBoxSyntaxHighligt18.Size = New System.Drawing.Size(511, 148)
        Me.RichTextBoxSyntaxHighligt18.TabIndex = 9
        Me.RichTextBoxSyntaxHighligt18.Text = ""
        Me.RichTextBoxSyntaxHighligt18.WordWrap = False
        '
        'UltraLabel45
        '
        Me.UltraLabel45.AutoSize = True
        Me.UltraLabel45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel45.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel45.Name = "UltraLabel45"
        Me.UltraLabel45.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel45.TabIndex = 8
        Me.UltraLabel45.Text = "Zápatí :"
        '
        'UltraLabel46
        '
        Me.UltraLabel46.AutoSize = True
        Me.UltraLabel46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel46.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel46.Name = "UltraLabel46"
        Me.UltraLabel46.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel46.TabIndex = 6
        Me.UltraLabel46.Text = "Celkový součet :"
        '
        'RichTextBoxSyntaxHighligt19
        '
        Me.RichTextBoxSyntaxHighligt19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt19.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt19.Name = "RichTextBoxSyntaxHighligt19"
        Me.RichTextBoxSyntaxHighligt19.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt19.TabIndex = 5
        Me.RichTextBoxSyntaxHighligt19.Text = ""
        Me.RichTextBoxSyntaxHighligt19.WordWrap = False
        '
        'UltraLabel47
        '
        Me.UltraLabel47.AutoSize = True
        Me.UltraLabel47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel47.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel47.Name = "UltraLabel47"
        Me.UltraLabel47.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel47.TabIndex = 4
        Me.UltraLabel47.Text = "Souhrn DPH :"
        '
        'RichTextBoxSyntaxHighligt20
        '
        Me.RichTextBoxSyntaxHighligt20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt20.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt20.Name = "RichTextBoxSyntaxHighligt20"
        Me.RichTextBoxSyntaxHighligt20.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt20.TabIndex = 3
        Me.RichTextBoxSyntaxHighligt20.Text = ""
        Me.RichTextBoxSyntaxHighligt20.WordWrap = False
        '
        'UltraLabel48
        '
        Me.UltraLabel48.AutoSize = True
        Me.UltraLabel48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel48.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel48.Name = "UltraLabel48"
        Me.UltraLabel48.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel48.TabIndex = 2
        Me.UltraLabel48.Text = "Položky :"
        '
        'UltraTabPageControl35
        '
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt21)
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt22)
        Me.UltraTabPageControl35.Controls.Add(Me.GroupBox13)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel49)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel50)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel51)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraGroupBox7)
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt23)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel52)
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt24)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel53)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel54)
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt25)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel55)
        Me.UltraTabPageControl35.Controls.Add(Me.RichTextBoxSyntaxHighligt26)
        Me.UltraTabPageControl35.Controls.Add(Me.UltraLabel56)
        Me.UltraTabPageControl35.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl35.Name = "UltraTabPageControl35"
        Me.UltraTabPageControl35.Size = New System.Drawing.Size(1117, 738)
        '
        'RichTextBoxSyntaxHighligt21
        '
        Me.RichTextBoxSyntaxHighligt21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt21.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt21.Multiline = False
        Me.RichTextBoxSyntaxHighligt21.Name = "RichTextBoxSyntaxHighligt21"
        Me.RichTextBoxSyntaxHighligt21.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt21.TabIndex = 138
        Me.RichTextBoxSyntaxHighligt21.Text = ""
        Me.RichTextBoxSyntaxHighligt21.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt22
        '
        Me.RichTextBoxSyntaxHighligt22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt22.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt22.Multiline = False
        Me.RichTextBoxSyntaxHighligt22.Name = "RichTextBoxSyntaxHighligt22"
        Me.RichTextBoxSyntaxHighligt22.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt22.TabIndex = 137
        Me.RichTextBoxSyntaxHighligt22.Text = ""
        Me.RichTextBoxSyntaxHighligt22.WordWrap = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.UltraTextEditor30)
        Me.GroupBox13.Controls.Add(Me.UltraTextEditor31)
        Me.GroupBox13.Controls.Add(Me.UltraTextEditor32)
        Me.GroupBox13.Controls.Add(Me.Label70)
        Me.GroupBox13.Controls.Add(Me.Label71)
        Me.GroupBox13.Controls.Add(Me.Label72)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown21)
        Me.GroupBox13.Controls.Add(Me.Label73)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox13.Controls.Add(Me.Label74)
        Me.GroupBox13.Controls.Add(Me.Label75)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox13.Controls.Add(Me.Label76)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown24)
        Me.GroupBox13.Controls.Add(Me.Label77)
        Me.GroupBox13.Controls.Add(Me.NumericUpDown25)
        Me.GroupBox13.Controls.Add(Me.Label78)
        Me.GroupBox13.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox13.TabIndex = 136
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ostatní nastavení"
        '
        'UltraTextEditor30
        '
        Me.UltraTextEditor30.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor30.Name = "UltraTextEditor30"
        Me.UltraTextEditor30.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor30.TabIndex = 42
        '
        'UltraTextEditor31
        '
        Me.UltraTextEditor31.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor31.Name = "UltraTextEditor31"
        Me.UltraTextEditor31.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor31.TabIndex = 41
        '
        'UltraTextEditor32
        '
        Me.UltraTextEditor32.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor32.Name = "UltraTextEditor32"
        Me.UltraTextEditor32.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor32.TabIndex = 40
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(7, 212)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(88, 13)
        Me.Label70.TabIndex = 39
        Me.Label70.Text = "Třetí řídící znak"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(7, 186)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(92, 13)
        Me.Label71.TabIndex = 37
        Me.Label71.Text = "Druhý řídící znak"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(7, 160)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(90, 13)
        Me.Label72.TabIndex = 35
        Me.Label72.Text = "První řídící znak"
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown21.TabIndex = 34
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(7, 134)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(156, 13)
        Me.Label73.TabIndex = 33
        Me.Label73.Text = "Počet říd. znaků pro odstřinutí "
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown22.TabIndex = 32
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(7, 108)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(168, 13)
        Me.Label74.TabIndex = 31
        Me.Label74.Text = "Po tisku posunout o počet řádků :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(263, 82)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(20, 13)
        Me.Label75.TabIndex = 30
        Me.Label75.Text = "ms"
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown23.TabIndex = 29
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(7, 82)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(183, 13)
        Me.Label76.TabIndex = 28
        Me.Label76.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown24.TabIndex = 27
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(7, 56)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(112, 13)
        Me.Label77.TabIndex = 26
        Me.Label77.Text = "Délka názvu položky :"
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown25.TabIndex = 25
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(7, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(179, 13)
        Me.Label78.TabIndex = 23
        Me.Label78.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel49
        '
        Me.UltraLabel49.AutoSize = True
        Me.UltraLabel49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel49.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel49.Name = "UltraLabel49"
        Me.UltraLabel49.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel49.TabIndex = 135
        Me.UltraLabel49.Text = "text po :"
        '
        'UltraLabel50
        '
        Me.UltraLabel50.AutoSize = True
        Me.UltraLabel50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel50.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel50.Name = "UltraLabel50"
        Me.UltraLabel50.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel50.TabIndex = 134
        Me.UltraLabel50.Text = "text před :"
        '
        'UltraLabel51
        '
        Me.UltraLabel51.AutoSize = True
        Me.UltraLabel51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel51.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel51.Name = "UltraLabel51"
        Me.UltraLabel51.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel51.TabIndex = 130
        Me.UltraLabel51.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox7
        '
        Me.UltraGroupBox7.Controls.Add(Me.UltraTabControl10)
        Me.UltraGroupBox7.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox7.Name = "UltraGroupBox7"
        Me.UltraGroupBox7.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox7.TabIndex = 128
        Me.UltraGroupBox7.Text = "Legenda"
        Me.UltraGroupBox7.WrapText = False
        '
        'UltraTabControl10
        '
        Me.UltraTabControl10.Controls.Add(Me.UltraTabSharedControlsPage10)
        Me.UltraTabControl10.Controls.Add(Me.UltraTabPageControl36)
        Me.UltraTabControl10.Controls.Add(Me.UltraTabPageControl37)
        Me.UltraTabControl10.Controls.Add(Me.UltraTabPageControl38)
        Me.UltraTabControl10.Controls.Add(Me.UltraTabPageControl39)
        Me.UltraTabControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl10.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl10.Name = "UltraTabControl10"
        Me.UltraTabControl10.SharedControlsPage = Me.UltraTabSharedControlsPage10
        Me.UltraTabControl10.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl10.TabIndex = 0
        UltraTab22.TabPage = Me.UltraTabPageControl38
        UltraTab22.Text = "Základní informace"
        UltraTab23.TabPage = Me.UltraTabPageControl36
        UltraTab23.Text = "Odběratel"
        UltraTab24.TabPage = Me.UltraTabPageControl37
        UltraTab24.Text = "Souhrn DPH"
        UltraTab25.TabPage = Me.UltraTabPageControl39
        UltraTab25.Text = "Grafika"
        Me.UltraTabControl10.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab22, UltraTab23, UltraTab24, UltraTab25})
        '
        'UltraTabSharedControlsPage10
        '
        Me.UltraTabSharedControlsPage10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage10.Name = "UltraTabSharedControlsPage10"
        Me.UltraTabSharedControlsPage10.Size = New System.Drawing.Size(359, 356)
        '
        'RichTextBoxSyntaxHighligt23
        '
        Me.RichTextBoxSyntaxHighligt23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt23.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt23.Name = "RichTextBoxSyntaxHighligt23"
        Me.RichTextBoxSyntaxHighligt23.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt23.TabIndex = 127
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
        Me.UltraLabel52.TabIndex = 126
        Me.UltraLabel52.Text = "Záhlaví :"
        '
        'RichTextBoxSyntaxHighligt24
        '
        Me.RichTextBoxSyntaxHighligt24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt24.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt24.Name = "RichTextBoxSyntaxHighligt24"
        Me.RichTextBoxSyntaxHighligt24.Size = New System.Drawing.Size(511, 148)
        Me.RichTextBoxSyntaxHighligt24.TabIndex = 125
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
        Me.UltraLabel53.TabIndex = 124
        Me.UltraLabel53.Text = "Zápatí :"
        '
        'UltraLabel54
        '
        Me.UltraLabel54.AutoSize = True
        Me.UltraLabel54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel54.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel54.Name = "UltraLabel54"
        Me.UltraLabel54.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel54.TabIndex = 123
        Me.UltraLabel54.Text = "Celkový součet :"
        '
        'RichTextBoxSyntaxHighligt25
        '
        Me.RichTextBoxSyntaxHighligt25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt25.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt25.Name = "RichTextBoxSyntaxHighligt25"
        Me.RichTextBoxSyntaxHighligt25.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt25.TabIndex = 122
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
        Me.UltraLabel55.TabIndex = 121
        Me.UltraLabel55.Text = "Souhrn DPH :"
        '
        'RichTextBoxSyntaxHighligt26
        '
        Me.RichTextBoxSyntaxHighligt26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt26.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt26.Name = "RichTextBoxSyntaxHighligt26"
        Me.RichTextBoxSyntaxHighligt26.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt26.TabIndex = 120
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
        Me.UltraLabel56.TabIndex = 119
        Me.UltraLabel56.Text = "Položky :"
        '
        'UltraTabPageControl40
        '
        Me.UltraTabPageControl40.Controls.Add(Me.RichTextBoxSyntaxHighligt27)
        Me.UltraTabPageControl40.Controls.Add(Me.RichTextBoxSyntaxHighligt28)
        Me.UltraTabPageControl40.Controls.Add(Me.GroupBox14)
        Me.UltraTabPageControl40.Controls.Add(Me.UltraLabel57)
        Me.UltraTabPageControl40.Controls.Add(Me.UltraLabel58)
        Me.UltraTabPageControl40.Controls.Add(Me.UltraLabel59)
        Me.UltraTabPageControl40.Controls.Add(Me.UltraLabel60)
        Me.UltraTabPageControl40.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl40.Name = "UltraTabPageControl40"
        Me.UltraTabPageControl40.Size = New System.Drawing.Size(200, 100)
        '
        'RichTextBoxSyntaxHighligt27
        '
        Me.RichTextBoxSyntaxHighligt27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt27.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt27.Multiline = False
        Me.RichTextBoxSyntaxHighligt27.Name = "RichTextBoxSyntaxHighligt27"
        Me.RichTextBoxSyntaxHighligt27.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt27.TabIndex = 154
        Me.RichTextBoxSyntaxHighligt27.Text = ""
        Me.RichTextBoxSyntaxHighligt27.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt28
        '
        Me.RichTextBoxSyntaxHighligt28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt28.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt28.Multiline = False
        Me.RichTextBoxSyntaxHighligt28.Name = "RichTextBoxSyntaxHighligt28"
        Me.RichTextBoxSyntaxHighligt28.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt28.TabIndex = 138
        Me.RichTextBoxSyntaxHighligt28.Text = ""
        Me.RichTextBoxSyntaxHighligt28.WordWrap = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.UltraTextEditor37)
        Me.GroupBox14.Controls.Add(Me.UltraTextEditor38)
        Me.GroupBox14.Controls.Add(Me.UltraTextEditor39)
        Me.GroupBox14.Controls.Add(Me.Label79)
        Me.GroupBox14.Controls.Add(Me.Label80)
        Me.GroupBox14.Controls.Add(Me.Label81)
        Me.GroupBox14.Controls.Add(Me.NumericUpDown26)
        Me.GroupBox14.Controls.Add(Me.Label82)
        Me.GroupBox14.Controls.Add(Me.NumericUpDown27)
        Me.GroupBox14.Controls.Add(Me.Label98)
        Me.GroupBox14.Controls.Add(Me.Label99)
        Me.GroupBox14.Controls.Add(Me.NumericUpDown28)
        Me.GroupBox14.Controls.Add(Me.Label100)
        Me.GroupBox14.Controls.Add(Me.NumericUpDown29)
        Me.GroupBox14.Controls.Add(Me.Label101)
        Me.GroupBox14.Controls.Add(Me.NumericUpDown30)
        Me.GroupBox14.Controls.Add(Me.Label102)
        Me.GroupBox14.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox14.TabIndex = 153
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Ostatní nastavení"
        '
        'UltraTextEditor37
        '
        Me.UltraTextEditor37.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor37.Name = "UltraTextEditor37"
        Me.UltraTextEditor37.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor37.TabIndex = 42
        '
        'UltraTextEditor38
        '
        Me.UltraTextEditor38.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor38.Name = "UltraTextEditor38"
        Me.UltraTextEditor38.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor38.TabIndex = 41
        '
        'UltraTextEditor39
        '
        Me.UltraTextEditor39.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor39.Name = "UltraTextEditor39"
        Me.UltraTextEditor39.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor39.TabIndex = 40
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(7, 212)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(88, 13)
        Me.Label79.TabIndex = 39
        Me.Label79.Text = "Třetí řídící znak"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(7, 186)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(92, 13)
        Me.Label80.TabIndex = 37
        Me.Label80.Text = "Druhý řídící znak"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(7, 160)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(90, 13)
        Me.Label81.TabIndex = 35
        Me.Label81.Text = "První řídící znak"
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown26.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown26.TabIndex = 34
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(7, 134)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(156, 13)
        Me.Label82.TabIndex = 33
        Me.Label82.Text = "Počet říd. znaků pro odstřinutí "
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown27.TabIndex = 32
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(7, 108)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(168, 13)
        Me.Label98.TabIndex = 31
        Me.Label98.Text = "Po tisku posunout o počet řádků :"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(263, 82)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(20, 13)
        Me.Label99.TabIndex = 30
        Me.Label99.Text = "ms"
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown28.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown28.TabIndex = 29
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(7, 82)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(183, 13)
        Me.Label100.TabIndex = 28
        Me.Label100.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown29.TabIndex = 27
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(7, 56)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(112, 13)
        Me.Label101.TabIndex = 26
        Me.Label101.Text = "Délka názvu položky :"
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown30.TabIndex = 25
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(7, 23)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(179, 13)
        Me.Label102.TabIndex = 23
        Me.Label102.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel57
        '
        Me.UltraLabel57.AutoSize = True
        Me.UltraLabel57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel57.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel57.Name = "UltraLabel57"
        Me.UltraLabel57.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel57.TabIndex = 152
        Me.UltraLabel57.Text = "Záhlaví :"
        '
        'UltraLabel58
        '
        Me.UltraLabel58.AutoSize = True
        Me.UltraLabel58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel58.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel58.Name = "UltraLabel58"
        Me.UltraLabel58.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel58.TabIndex = 151
        Me.UltraLabel58.Text = "text po :"
        '
        'UltraLabel59
        '
        Me.UltraLabel59.AutoSize = True
        Me.UltraLabel59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel59.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel59.Name = "UltraLabel59"
        Me.UltraLabel59.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel59.TabIndex = 150
        Me.UltraLabel59.Text = "text před :"
        '
        'UltraLabel60
        '
        Me.UltraLabel60.AutoSize = True
        Me.UltraLabel60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel60.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel60.Name = "UltraLabel60"
        Me.UltraLabel60.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel60.TabIndex = 146
        Me.UltraLabel60.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox8
        '
        Me.UltraGroupBox8.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox8.Name = "UltraGroupBox8"
        Me.UltraGroupBox8.Size = New System.Drawing.Size(200, 110)
        Me.UltraGroupBox8.TabIndex = 0
        '
        'UltraTabControl11
        '
        Me.UltraTabControl11.Controls.Add(Me.UltraTabSharedControlsPage11)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl41)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl43)
        Me.UltraTabControl11.Controls.Add(Me.UltraTabPageControl44)
        Me.UltraTabControl11.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl11.Name = "UltraTabControl11"
        Me.UltraTabControl11.SharedControlsPage = Me.UltraTabSharedControlsPage11
        Me.UltraTabControl11.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl11.TabIndex = 0
        '
        'UltraTabSharedControlsPage11
        '
        Me.UltraTabSharedControlsPage11.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage11.Name = "UltraTabSharedControlsPage11"
        Me.UltraTabSharedControlsPage11.Size = New System.Drawing.Size(196, 77)
        '
        'UltraTabPageControl41
        '
        Me.UltraTabPageControl41.Controls.Add(Me.UltraTextEditor40)
        Me.UltraTabPageControl41.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl41.Name = "UltraTabPageControl41"
        Me.UltraTabPageControl41.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor40
        '
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor40.Appearance = Appearance1
        Me.UltraTextEditor40.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor40.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor40.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor40.Multiline = True
        Me.UltraTextEditor40.Name = "UltraTextEditor40"
        Me.UltraTextEditor40.ReadOnly = True
        Me.UltraTextEditor40.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor40.TabIndex = 1
        '
        'UltraTabPageControl43
        '
        Me.UltraTabPageControl43.Controls.Add(Me.UltraTextEditor41)
    End Sub

End Class
End Namespace
