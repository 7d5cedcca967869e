Namespace Setting.ActiveXControls
Partial Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "Délka impulzu pro otevření zásuvky :"
        Me.NumericUpDown3.Location = New System.Drawing.Point(195, 86)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown3.TabIndex = 27
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(112, 13)
        Me.Label30.TabIndex = 26
        Me.Label30.Text = "Délka názvu položky :"
        Me.NumericUpDown4.Location = New System.Drawing.Point(195, 57)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown4.TabIndex = 25
        Me.NumericUpDown5.Location = New System.Drawing.Point(195, 23)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown5.TabIndex = 24
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 60)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(179, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Zarovnávat částky na počet znaků :"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 30)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 13)
        Me.Label32.TabIndex = 22
        Me.Label32.Text = "Maximální délka řádku :"
        Me.UltraLabel19.AutoSize = True
        Me.UltraLabel19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel19.TabIndex = 113
        Me.UltraLabel19.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        Me.UltraButton3.Location = New System.Drawing.Point(941, 39)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton3.TabIndex = 112
        Me.UltraButton3.Text = "Náhled"
        Me.UltraGroupBox3.Controls.Add(Me.UltraTabControl5)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox3.TabIndex = 12
        Me.UltraGroupBox3.Text = "Legenda"
        Me.UltraGroupBox3.WrapText = False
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
        UltraTab16.TabPage = Me.UltraTabPageControl16
        UltraTab16.Text = "Základní informace"
        UltraTab17.TabPage = Me.UltraTabPageControl14
        UltraTab17.Text = "Odběratel"
        UltraTab18.TabPage = Me.UltraTabPageControl15
        UltraTab18.Text = "Souhrn DPH"
        UltraTab19.TabPage = Me.UltraTabPageControl17
        UltraTab19.Text = "Grafika"
        Me.UltraTabControl5.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab16, UltraTab17, UltraTab18, UltraTab19})
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(359, 356)
        Me.RichTextBoxSyntaxHighligt3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt3.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt3.Name = "RichTextBoxSyntaxHighligt3"
        Me.RichTextBoxSyntaxHighligt3.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt3.TabIndex = 11
        Me.RichTextBoxSyntaxHighligt3.Text = ""
        Me.RichTextBoxSyntaxHighligt3.WordWrap = False
        Me.UltraLabel20.AutoSize = True
        Me.UltraLabel20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel20.TabIndex = 10
        Me.UltraLabel20.Text = "Záhlaví :"
        Me.RichTextBoxSyntaxHighligt4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt4.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt4.Name = "RichTextBoxSyntaxHighligt4"
        Me.RichTextBoxSyntaxHighligt4.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt4.TabIndex = 9
        Me.RichTextBoxSyntaxHighligt4.Text = ""
        Me.RichTextBoxSyntaxHighligt4.WordWrap = False
        Me.UltraLabel21.AutoSize = True
        Me.UltraLabel21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel21.TabIndex = 8
        Me.UltraLabel21.Text = "Zápatí :"
        Me.UltraLabel22.AutoSize = True
        Me.UltraLabel22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel22.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel22.TabIndex = 6
        Me.UltraLabel22.Text = "Celkový součet :"
        Me.RichTextBoxSyntaxHighligt5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt5.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt5.Name = "RichTextBoxSyntaxHighligt5"
        Me.RichTextBoxSyntaxHighligt5.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt5.TabIndex = 5
        Me.RichTextBoxSyntaxHighligt5.Text = ""
        Me.RichTextBoxSyntaxHighligt5.WordWrap = False
        Me.UltraLabel23.AutoSize = True
        Me.UltraLabel23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel23.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel23.TabIndex = 4
        Me.UltraLabel23.Text = "Souhrn DPH :"
        Me.RichTextBoxSyntaxHighligt6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt6.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt6.Name = "RichTextBoxSyntaxHighligt6"
        Me.RichTextBoxSyntaxHighligt6.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt6.TabIndex = 3
        Me.RichTextBoxSyntaxHighligt6.Text = ""
        Me.RichTextBoxSyntaxHighligt6.WordWrap = False
        Me.UltraLabel24.AutoSize = True
        Me.UltraLabel24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel24.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel24.TabIndex = 2
        Me.UltraLabel24.Text = "Položky :"
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel25)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel26)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraTextEditor6)
        Me.UltraTabPageControl18.Controls.Add(Me.GroupBox8)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraTextEditor7)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel27)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraButton4)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt7)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel28)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt8)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel29)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel30)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt9)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel31)
        Me.UltraTabPageControl18.Controls.Add(Me.RichTextBoxSyntaxHighligt10)
        Me.UltraTabPageControl18.Controls.Add(Me.UltraLabel32)
        Me.UltraTabPageControl18.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl18.Name = "UltraTabPageControl18"
        Me.UltraTabPageControl18.Size = New System.Drawing.Size(1041, 699)
        Me.UltraLabel25.AutoSize = True
        Me.UltraLabel25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel25.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel25.TabIndex = 135
        Me.UltraLabel25.Text = "text po :"
        Me.UltraLabel26.AutoSize = True
        Me.UltraLabel26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel26.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel26.TabIndex = 134
        Me.UltraLabel26.Text = "text před :"
        Me.UltraTextEditor6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor6.Location = New System.Drawing.Point(108, 490)
        Me.UltraTextEditor6.MaxLength = 62
        Me.UltraTextEditor6.Name = "UltraTextEditor6"
        Me.UltraTextEditor6.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor6.TabIndex = 133
        Me.GroupBox8.Controls.Add(Me.NumericUpDown6)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown7)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown8)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox8.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox8.TabIndex = 132
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Ostatní nastavení"
        Me.NumericUpDown6.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown6.TabIndex = 32
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 145)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(168, 13)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "Po tisku posunout o počet řádků :"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(266, 119)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 13)
        Me.Label34.TabIndex = 30
        Me.Label34.Text = "ms"
        Me.NumericUpDown7.Location = New System.Drawing.Point(195, 114)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown7.TabIndex = 29
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 119)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(183, 13)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "Délka impulzu pro otevření zásuvky :"
        Me.NumericUpDown8.Location = New System.Drawing.Point(195, 86)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown8.TabIndex = 27
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 93)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 13)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "Délka názvu položky :"
        Me.NumericUpDown9.Location = New System.Drawing.Point(195, 57)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown9.TabIndex = 25
        Me.NumericUpDown10.Location = New System.Drawing.Point(195, 23)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown10.TabIndex = 24
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 60)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(179, 13)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "Zarovnávat částky na počet znaků :"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 30)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(121, 13)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Maximální délka řádku :"
        Me.UltraTextEditor7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTextEditor7.Location = New System.Drawing.Point(108, 460)
        Me.UltraTextEditor7.MaxLength = 62
        Me.UltraTextEditor7.Name = "UltraTextEditor7"
        Me.UltraTextEditor7.Size = New System.Drawing.Size(411, 21)
        Me.UltraTextEditor7.TabIndex = 131
        Me.UltraLabel27.AutoSize = True
        Me.UltraLabel27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel27.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel27.TabIndex = 130
        Me.UltraLabel27.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        Me.UltraButton4.Location = New System.Drawing.Point(941, 39)
        Me.UltraButton4.Name = "UltraButton4"
        Me.UltraButton4.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton4.TabIndex = 129
        Me.UltraButton4.Text = "Náhled"
        Me.UltraGroupBox4.Controls.Add(Me.UltraTabControl6)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox4.TabIndex = 128
        Me.UltraGroupBox4.Text = "Legenda"
        Me.UltraGroupBox4.WrapText = False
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
        UltraTab20.TabPage = Me.UltraTabPageControl21
        UltraTab20.Text = "Základní informace"
        UltraTab21.TabPage = Me.UltraTabPageControl19
        UltraTab21.Text = "Odběratel"
        UltraTab22.TabPage = Me.UltraTabPageControl20
        UltraTab22.Text = "Souhrn DPH"
        UltraTab23.TabPage = Me.UltraTabPageControl22
        UltraTab23.Text = "Grafika"
        Me.UltraTabControl6.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab20, UltraTab21, UltraTab22, UltraTab23})
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(359, 356)
        Me.RichTextBoxSyntaxHighligt7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt7.Location = New System.Drawing.Point(8, 23)
        Me.RichTextBoxSyntaxHighligt7.Name = "RichTextBoxSyntaxHighligt7"
        Me.RichTextBoxSyntaxHighligt7.Size = New System.Drawing.Size(511, 169)
        Me.RichTextBoxSyntaxHighligt7.TabIndex = 127
        Me.RichTextBoxSyntaxHighligt7.Text = ""
        Me.RichTextBoxSyntaxHighligt7.WordWrap = False
        Me.UltraLabel28.AutoSize = True
        Me.UltraLabel28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel28.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel28.TabIndex = 126
        Me.UltraLabel28.Text = "Záhlaví :"
        Me.RichTextBoxSyntaxHighligt8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt8.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt8.Name = "RichTextBoxSyntaxHighligt8"
        Me.RichTextBoxSyntaxHighligt8.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt8.TabIndex = 125
        Me.RichTextBoxSyntaxHighligt8.Text = ""
        Me.RichTextBoxSyntaxHighligt8.WordWrap = False
        Me.UltraLabel29.AutoSize = True
        Me.UltraLabel29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel29.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel29.TabIndex = 124
        Me.UltraLabel29.Text = "Zápatí :"
        Me.UltraLabel30.AutoSize = True
        Me.UltraLabel30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel30.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel30.TabIndex = 123
        Me.UltraLabel30.Text = "Celkový součet :"
        Me.RichTextBoxSyntaxHighligt9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt9.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt9.Name = "RichTextBoxSyntaxHighligt9"
        Me.RichTextBoxSyntaxHighligt9.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt9.TabIndex = 122
        Me.RichTextBoxSyntaxHighligt9.Text = ""
        Me.RichTextBoxSyntaxHighligt9.WordWrap = False
        Me.UltraLabel31.AutoSize = True
        Me.UltraLabel31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel31.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel31.Name = "UltraLabel31"
        Me.UltraLabel31.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel31.TabIndex = 121
        Me.UltraLabel31.Text = "Souhrn DPH :"
        Me.RichTextBoxSyntaxHighligt10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt10.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt10.Name = "RichTextBoxSyntaxHighligt10"
        Me.RichTextBoxSyntaxHighligt10.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt10.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt10.Text = ""
        Me.RichTextBoxSyntaxHighligt10.WordWrap = False
        Me.UltraLabel32.AutoSize = True
        Me.UltraLabel32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel32.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel32.Name = "UltraLabel32"
        Me.UltraLabel32.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel32.TabIndex = 119
        Me.UltraLabel32.Text = "Položky :"
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(1041, 699)
        Me.UltraTabPageControl24.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(1041, 699)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraCheckEditor2)
        Me.Panel2.Controls.Add(Me.GroupBox9)
        Me.Panel2.Controls.Add(Me.GroupBox10)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1041, 699)
        Me.Panel2.TabIndex = 1
        Me.UltraCheckEditor2.Location = New System.Drawing.Point(13, 13)
        Me.UltraCheckEditor2.Name = "UltraCheckEditor2"
        Me.UltraCheckEditor2.Size = New System.Drawing.Size(1005, 20)
        Me.UltraCheckEditor2.TabIndex = 110
        Me.UltraCheckEditor2.Text = "K tomuto počítačí je připojen fiskální modul"
        Me.GroupBox9.Controls.Add(Me.UltraButton5)
        Me.GroupBox9.Controls.Add(Me.UltraTextEditor12)
        Me.GroupBox9.Location = New System.Drawing.Point(250, 39)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(330, 92)
        Me.GroupBox9.TabIndex = 22
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Test komunikace"
        Me.UltraButton5.Location = New System.Drawing.Point(240, 56)
        Me.UltraButton5.Name = "UltraButton5"
        Me.UltraButton5.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton5.TabIndex = 111
        Me.UltraButton5.Text = "Tisk"
        Me.UltraTextEditor12.Location = New System.Drawing.Point(13, 26)
        Me.UltraTextEditor12.Name = "UltraTextEditor12"
        Me.UltraTextEditor12.Size = New System.Drawing.Size(302, 21)
        Me.UltraTextEditor12.TabIndex = 23
        Me.UltraTextEditor12.Text = "Testovací text"
        Me.GroupBox10.Controls.Add(Me.UltraNumericEditor2)
        Me.GroupBox10.Controls.Add(Me.Label39)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor7)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor8)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor9)
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor10)
        Me.GroupBox10.Controls.Add(Me.Label45)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor11)
        Me.GroupBox10.Controls.Add(Me.UltraComboEditor12)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 42)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(225, 303)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Nastavení portu"
        Me.UltraNumericEditor2.Location = New System.Drawing.Point(128, 249)
        Me.UltraNumericEditor2.MinValue = 0
        Me.UltraNumericEditor2.Name = "UltraNumericEditor2"
        Me.UltraNumericEditor2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor2.Size = New System.Drawing.Size(76, 21)
        Me.UltraNumericEditor2.TabIndex = 23
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(7, 249)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(113, 13)
        Me.Label39.TabIndex = 22
        Me.Label39.Text = "TimeOut Interval (ms) :"
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(7, 219)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 13)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Řízení toku :"
        Me.UltraComboEditor7.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor7.Location = New System.Drawing.Point(128, 210)
        Me.UltraComboEditor7.Name = "UltraComboEditor7"
        Me.UltraComboEditor7.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor7.TabIndex = 20
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 179)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(67, 13)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Datové bity :"
        Me.UltraComboEditor8.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor8.Location = New System.Drawing.Point(128, 170)
        Me.UltraComboEditor8.Name = "UltraComboEditor8"
        Me.UltraComboEditor8.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor8.TabIndex = 14
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(7, 139)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(84, 13)
        Me.Label42.TabIndex = 18
        Me.Label42.Text = "Počet stop bitů :"
        Me.UltraComboEditor9.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor9.Location = New System.Drawing.Point(128, 130)
        Me.UltraComboEditor9.Name = "UltraComboEditor9"
        Me.UltraComboEditor9.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor9.TabIndex = 13
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 98)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 13)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Parita :"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 58)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(88, 13)
        Me.Label44.TabIndex = 16
        Me.Label44.Text = "Bity za sekundu :"
        Me.UltraComboEditor10.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor10.Location = New System.Drawing.Point(128, 89)
        Me.UltraComboEditor10.Name = "UltraComboEditor10"
        Me.UltraComboEditor10.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor10.TabIndex = 12
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 13)
        Me.Label45.TabIndex = 15
        Me.Label45.Text = "Port :"
        Me.UltraComboEditor11.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor11.Location = New System.Drawing.Point(128, 54)
        Me.UltraComboEditor11.Name = "UltraComboEditor11"
        Me.UltraComboEditor11.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor11.TabIndex = 11
        Me.UltraComboEditor12.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor12.Location = New System.Drawing.Point(128, 18)
        Me.UltraComboEditor12.Name = "UltraComboEditor12"
        Me.UltraComboEditor12.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor12.TabIndex = 10
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt11)
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt12)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel33)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel34)
        Me.UltraTabPageControl25.Controls.Add(Me.GroupBox11)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel35)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraButton6)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraGroupBox5)
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt13)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel36)
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt14)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel37)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel38)
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt15)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel39)
        Me.UltraTabPageControl25.Controls.Add(Me.RichTextBoxSyntaxHighligt16)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraLabel40)
        Me.UltraTabPageControl25.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl25.Name = "UltraTabPageControl25"
        Me.UltraTabPageControl25.Size = New System.Drawing.Size(1041, 699)
        Me.RichTextBoxSyntaxHighligt11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt11.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt11.Multiline = False
        Me.RichTextBoxSyntaxHighligt11.Name = "RichTextBoxSyntaxHighligt11"
        Me.RichTextBoxSyntaxHighligt11.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt11.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt11.Text = ""
        Me.RichTextBoxSyntaxHighligt11.WordWrap = False
        Me.RichTextBoxSyntaxHighligt12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt12.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt12.Multiline = False
        Me.RichTextBoxSyntaxHighligt12.Name = "RichTextBoxSyntaxHighligt12"
        Me.RichTextBoxSyntaxHighligt12.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt12.TabIndex = 119
        Me.RichTextBoxSyntaxHighligt12.Text = ""
        Me.RichTextBoxSyntaxHighligt12.WordWrap = False
        Me.UltraLabel33.AutoSize = True
        Me.UltraLabel33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel33.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel33.Name = "UltraLabel33"
        Me.UltraLabel33.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel33.TabIndex = 118
        Me.UltraLabel33.Text = "text po :"
        Me.UltraLabel34.AutoSize = True
        Me.UltraLabel34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel34.TabIndex = 117
        Me.UltraLabel34.Text = "text před :"
        Me.GroupBox11.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox11.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.Label51)
        Me.GroupBox11.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox11.TabIndex = 115
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Ostatní nastavení"
        Me.NumericUpDown11.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown11.TabIndex = 32
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 145)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(168, 13)
        Me.Label46.TabIndex = 31
        Me.Label46.Text = "Po tisku posunout o počet řádků :"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(266, 119)
        Me.Label47.Name = "Label47"
    End Sub

End Class
End Namespace
