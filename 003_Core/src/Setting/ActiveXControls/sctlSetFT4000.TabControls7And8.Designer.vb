Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel30.TabIndex = 126
        Me.UltraLabel30.Text = "Záhlaví :"
        Me.RichTextBoxSyntaxHighligt10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt10.Location = New System.Drawing.Point(8, 537)
        Me.RichTextBoxSyntaxHighligt10.Name = "RichTextBoxSyntaxHighligt10"
        Me.RichTextBoxSyntaxHighligt10.Size = New System.Drawing.Size(511, 148)
        Me.RichTextBoxSyntaxHighligt10.TabIndex = 125
        Me.RichTextBoxSyntaxHighligt10.Text = ""
        Me.RichTextBoxSyntaxHighligt10.WordWrap = False
        Me.UltraLabel31.AutoSize = True
        Me.UltraLabel31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel31.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel31.Name = "UltraLabel31"
        Me.UltraLabel31.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel31.TabIndex = 124
        Me.UltraLabel31.Text = "Zápatí :"
        Me.UltraLabel32.AutoSize = True
        Me.UltraLabel32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel32.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel32.Name = "UltraLabel32"
        Me.UltraLabel32.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel32.TabIndex = 123
        Me.UltraLabel32.Text = "Celkový součet :"
        Me.RichTextBoxSyntaxHighligt11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt11.Location = New System.Drawing.Point(8, 328)
        Me.RichTextBoxSyntaxHighligt11.Name = "RichTextBoxSyntaxHighligt11"
        Me.RichTextBoxSyntaxHighligt11.Size = New System.Drawing.Size(511, 96)
        Me.RichTextBoxSyntaxHighligt11.TabIndex = 122
        Me.RichTextBoxSyntaxHighligt11.Text = ""
        Me.RichTextBoxSyntaxHighligt11.WordWrap = False
        Me.UltraLabel33.AutoSize = True
        Me.UltraLabel33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel33.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel33.Name = "UltraLabel33"
        Me.UltraLabel33.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel33.TabIndex = 121
        Me.UltraLabel33.Text = "Souhrn DPH :"
        Me.RichTextBoxSyntaxHighligt12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt12.Location = New System.Drawing.Point(8, 235)
        Me.RichTextBoxSyntaxHighligt12.Name = "RichTextBoxSyntaxHighligt12"
        Me.RichTextBoxSyntaxHighligt12.Size = New System.Drawing.Size(511, 59)
        Me.RichTextBoxSyntaxHighligt12.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt12.Text = ""
        Me.RichTextBoxSyntaxHighligt12.WordWrap = False
        Me.UltraLabel34.AutoSize = True
        Me.UltraLabel34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel34.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel34.Name = "UltraLabel34"
        Me.UltraLabel34.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel34.TabIndex = 119
        Me.UltraLabel34.Text = "Položky :"
        Me.UltraTabPageControl24.Controls.Add(Me.RichTextBoxSyntaxHighligt13)
        Me.UltraTabPageControl24.Controls.Add(Me.RichTextBoxSyntaxHighligt14)
        Me.UltraTabPageControl24.Controls.Add(Me.GroupBox9)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel35)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel36)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel37)
        Me.UltraTabPageControl24.Controls.Add(Me.UltraLabel38)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(200, 100)
        Me.RichTextBoxSyntaxHighligt13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt13.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt13.Multiline = False
        Me.RichTextBoxSyntaxHighligt13.Name = "RichTextBoxSyntaxHighligt13"
        Me.RichTextBoxSyntaxHighligt13.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt13.TabIndex = 154
        Me.RichTextBoxSyntaxHighligt13.Text = ""
        Me.RichTextBoxSyntaxHighligt13.WordWrap = False
        Me.RichTextBoxSyntaxHighligt14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt14.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt14.Multiline = False
        Me.RichTextBoxSyntaxHighligt14.Name = "RichTextBoxSyntaxHighligt14"
        Me.RichTextBoxSyntaxHighligt14.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt14.TabIndex = 138
        Me.RichTextBoxSyntaxHighligt14.Text = ""
        Me.RichTextBoxSyntaxHighligt14.WordWrap = False
        Me.GroupBox9.Controls.Add(Me.UltraTextEditor16)
        Me.GroupBox9.Controls.Add(Me.UltraTextEditor17)
        Me.GroupBox9.Controls.Add(Me.UltraTextEditor18)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Label46)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox9.TabIndex = 153
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Ostatní nastavení"
        Me.UltraTextEditor16.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor16.Name = "UltraTextEditor16"
        Me.UltraTextEditor16.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor16.TabIndex = 42
        Me.UltraTextEditor17.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor17.Name = "UltraTextEditor17"
        Me.UltraTextEditor17.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor17.TabIndex = 41
        Me.UltraTextEditor18.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor18.Name = "UltraTextEditor18"
        Me.UltraTextEditor18.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor18.TabIndex = 40
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(7, 212)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(88, 13)
        Me.Label45.TabIndex = 39
        Me.Label45.Text = "Třetí řídící znak"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(7, 186)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 13)
        Me.Label46.TabIndex = 37
        Me.Label46.Text = "Druhý řídící znak"
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(7, 160)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 13)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "První řídící znak"
        Me.NumericUpDown11.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown11.TabIndex = 34
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(7, 134)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(156, 13)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "Počet říd. znaků pro odstřinutí "
        Me.NumericUpDown12.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown12.TabIndex = 32
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(7, 108)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(168, 13)
        Me.Label49.TabIndex = 31
        Me.Label49.Text = "Po tisku posunout o počet řádků :"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(263, 82)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(20, 13)
        Me.Label50.TabIndex = 30
        Me.Label50.Text = "ms"
        Me.NumericUpDown13.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown13.TabIndex = 29
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(7, 82)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(183, 13)
        Me.Label51.TabIndex = 28
        Me.Label51.Text = "Délka impulzu pro otevření zásuvky :"
        Me.NumericUpDown14.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown14.TabIndex = 27
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(7, 56)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(112, 13)
        Me.Label52.TabIndex = 26
        Me.Label52.Text = "Délka názvu položky :"
        Me.NumericUpDown15.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown15.TabIndex = 25
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(7, 23)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(179, 13)
        Me.Label53.TabIndex = 23
        Me.Label53.Text = "Zarovnávat částky na počet znaků :"
        Me.UltraLabel35.AutoSize = True
        Me.UltraLabel35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel35.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel35.Name = "UltraLabel35"
        Me.UltraLabel35.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel35.TabIndex = 152
        Me.UltraLabel35.Text = "Záhlaví :"
        Me.UltraLabel36.AutoSize = True
        Me.UltraLabel36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel36.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel36.Name = "UltraLabel36"
        Me.UltraLabel36.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel36.TabIndex = 151
        Me.UltraLabel36.Text = "text po :"
        Me.UltraLabel37.AutoSize = True
        Me.UltraLabel37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel37.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel37.Name = "UltraLabel37"
        Me.UltraLabel37.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel37.TabIndex = 150
        Me.UltraLabel37.Text = "text před :"
        Me.UltraLabel38.AutoSize = True
        Me.UltraLabel38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel38.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel38.Name = "UltraLabel38"
        Me.UltraLabel38.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel38.TabIndex = 146
        Me.UltraLabel38.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        Me.UltraGroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(200, 110)
        Me.UltraGroupBox5.TabIndex = 0
        Me.UltraTabControl7.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl7.Controls.Add(Me.UltraTabPageControl25)
        Me.UltraTabControl7.Controls.Add(Me.UltraTabPageControl26)
        Me.UltraTabControl7.Controls.Add(Me.UltraTabPageControl27)
        Me.UltraTabControl7.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl7.Name = "UltraTabControl7"
        Me.UltraTabControl7.SharedControlsPage = Me.UltraTabSharedControlsPage7
        Me.UltraTabControl7.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl7.TabIndex = 0
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(196, 77)
        Me.UltraTabPageControl25.Controls.Add(Me.UltraTextEditor19)
        Me.UltraTabPageControl25.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl25.Name = "UltraTabPageControl25"
        Me.UltraTabPageControl25.Size = New System.Drawing.Size(359, 356)
        Appearance123.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor19.Appearance = Appearance123
        Me.UltraTextEditor19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor19.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor19.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor19.Multiline = True
        Me.UltraTextEditor19.Name = "UltraTextEditor19"
        Me.UltraTextEditor19.ReadOnly = True
        Me.UltraTextEditor19.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor19.TabIndex = 1
        Me.UltraTabPageControl26.Controls.Add(Me.UltraTextEditor20)
        Me.UltraTabPageControl26.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl26.Name = "UltraTabPageControl26"
        Me.UltraTabPageControl26.Size = New System.Drawing.Size(359, 356)
        Appearance124.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor20.Appearance = Appearance124
        Me.UltraTextEditor20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor20.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor20.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor20.Multiline = True
        Me.UltraTextEditor20.Name = "UltraTextEditor20"
        Me.UltraTextEditor20.ReadOnly = True
        Me.UltraTextEditor20.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor20.TabIndex = 1
        Me.UltraTabPageControl27.Controls.Add(Me.UltraTextEditor21)
        Me.UltraTabPageControl27.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl27.Name = "UltraTabPageControl27"
        Me.UltraTabPageControl27.Size = New System.Drawing.Size(359, 356)
        Appearance125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor21.Appearance = Appearance125
        Me.UltraTextEditor21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor21.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor21.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor21.Multiline = True
        Me.UltraTextEditor21.Name = "UltraTextEditor21"
        Me.UltraTextEditor21.ReadOnly = True
        Me.UltraTextEditor21.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor21.TabIndex = 0
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl13)
        Me.UltraTabControl4.Controls.Add(Me.UltraTabPageControl18)
        Me.UltraTabControl4.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl4.Name = "UltraTabControl4"
        Me.UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl4.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl4.TabIndex = 0
        Me.UltraTabSharedControlsPage8.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage8.Name = "UltraTabSharedControlsPage8"
        Me.UltraTabSharedControlsPage8.Size = New System.Drawing.Size(196, 77)
        Me.UltraTabPageControl29.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl29.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl29.Name = "UltraTabPageControl29"
        Me.UltraTabPageControl29.Size = New System.Drawing.Size(1117, 738)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraButton3)
        Me.Panel2.Controls.Add(Me.UltraLabel39)
        Me.Panel2.Controls.Add(Me.UltraLabel40)
        Me.Panel2.Controls.Add(Me.GroupBox10)
        Me.Panel2.Controls.Add(Me.GroupBox11)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1117, 738)
        Me.Panel2.TabIndex = 1
        Me.UltraButton3.Location = New System.Drawing.Point(250, 148)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(330, 23)
        Me.UltraButton3.TabIndex = 113
        Me.UltraButton3.Text = "Kopírovat nastavení včetně návrhů pro jinou pracovní stanici "
        Me.UltraLabel39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel39.Location = New System.Drawing.Point(106, 12)
        Me.UltraLabel39.Name = "UltraLabel39"
        Me.UltraLabel39.Size = New System.Drawing.Size(912, 23)
        Me.UltraLabel39.TabIndex = 112
        Me.UltraLabel39.Text = "PC01 ( lokální PC )"
        Me.UltraLabel40.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel40.Name = "UltraLabel40"
        Me.UltraLabel40.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel40.TabIndex = 111
        Me.UltraLabel40.Text = "Název Stanice :"
        Me.GroupBox10.Controls.Add(Me.UltraButton4)
        Me.GroupBox10.Controls.Add(Me.UltraTextEditor22)
        Me.GroupBox10.Location = New System.Drawing.Point(250, 44)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(330, 92)
        Me.GroupBox10.TabIndex = 22
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Test komunikace"
        Me.UltraButton4.Location = New System.Drawing.Point(240, 56)
        Me.UltraButton4.Name = "UltraButton4"
        Me.UltraButton4.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton4.TabIndex = 111
        Me.UltraButton4.Text = "Tisk"
        Me.UltraTextEditor22.Location = New System.Drawing.Point(13, 26)
        Me.UltraTextEditor22.Name = "UltraTextEditor22"
        Me.UltraTextEditor22.Size = New System.Drawing.Size(302, 21)
        Me.UltraTextEditor22.TabIndex = 23
        Me.UltraTextEditor22.Text = "Testovací text"
        Me.GroupBox11.Controls.Add(Me.UltraNumericEditor2)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor7)
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor8)
        Me.GroupBox11.Controls.Add(Me.Label57)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor9)
        Me.GroupBox11.Controls.Add(Me.Label58)
        Me.GroupBox11.Controls.Add(Me.Label59)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor10)
        Me.GroupBox11.Controls.Add(Me.Label60)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor11)
        Me.GroupBox11.Controls.Add(Me.UltraComboEditor12)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 47)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(225, 303)
        Me.GroupBox11.TabIndex = 12
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Nastavení portu"
        Me.UltraNumericEditor2.Location = New System.Drawing.Point(128, 249)
        Me.UltraNumericEditor2.MinValue = 0
        Me.UltraNumericEditor2.Name = "UltraNumericEditor2"
        Me.UltraNumericEditor2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor2.Size = New System.Drawing.Size(76, 21)
        Me.UltraNumericEditor2.TabIndex = 23
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(7, 249)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(113, 13)
        Me.Label54.TabIndex = 22
        Me.Label54.Text = "TimeOut Interval (ms) :"
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(7, 219)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 13)
        Me.Label55.TabIndex = 21
        Me.Label55.Text = "Řízení toku :"
        Me.UltraComboEditor7.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor7.Location = New System.Drawing.Point(128, 210)
        Me.UltraComboEditor7.Name = "UltraComboEditor7"
        Me.UltraComboEditor7.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor7.TabIndex = 20
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 179)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(67, 13)
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "Datové bity :"
        Me.UltraComboEditor8.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor8.Location = New System.Drawing.Point(128, 170)
        Me.UltraComboEditor8.Name = "UltraComboEditor8"
        Me.UltraComboEditor8.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor8.TabIndex = 14
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(7, 139)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(84, 13)
        Me.Label57.TabIndex = 18
        Me.Label57.Text = "Počet stop bitů :"
        Me.UltraComboEditor9.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor9.Location = New System.Drawing.Point(128, 130)
        Me.UltraComboEditor9.Name = "UltraComboEditor9"
        Me.UltraComboEditor9.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor9.TabIndex = 13
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 98)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(40, 13)
        Me.Label58.TabIndex = 17
        Me.Label58.Text = "Parita :"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 58)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(88, 13)
        Me.Label59.TabIndex = 16
        Me.Label59.Text = "Bity za sekundu :"
        Me.UltraComboEditor10.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor10.Location = New System.Drawing.Point(128, 89)
        Me.UltraComboEditor10.Name = "UltraComboEditor10"
        Me.UltraComboEditor10.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor10.TabIndex = 12
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(32, 13)
        Me.Label60.TabIndex = 15
        Me.Label60.Text = "Port :"
        Me.UltraComboEditor11.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor11.Location = New System.Drawing.Point(128, 54)
        Me.UltraComboEditor11.Name = "UltraComboEditor11"
        Me.UltraComboEditor11.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor11.TabIndex = 11
        Me.UltraComboEditor12.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor12.Location = New System.Drawing.Point(128, 18)
        Me.UltraComboEditor12.Name = "UltraComboEditor12"
        Me.UltraComboEditor12.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor12.TabIndex = 10
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt15)
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt16)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel41)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel42)
        Me.UltraTabPageControl30.Controls.Add(Me.GroupBox12)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel43)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraGroupBox6)
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt17)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel44)
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt18)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel45)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel46)
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt19)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel47)
        Me.UltraTabPageControl30.Controls.Add(Me.RichTextBoxSyntaxHighligt20)
        Me.UltraTabPageControl30.Controls.Add(Me.UltraLabel48)
        Me.UltraTabPageControl30.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl30.Name = "UltraTabPageControl30"
        Me.UltraTabPageControl30.Size = New System.Drawing.Size(1117, 738)
        Me.RichTextBoxSyntaxHighligt15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt15.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt15.Multiline = False
        Me.RichTextBoxSyntaxHighligt15.Name = "RichTextBoxSyntaxHighligt15"
        Me.RichTextBoxSyntaxHighligt15.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt15.TabIndex = 120
        Me.RichTextBoxSyntaxHighligt15.Text = ""
        Me.RichTextBoxSyntaxHighligt15.WordWrap = False
        Me.RichTextBoxSyntaxHighligt16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt16.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt16.Multiline = False
        Me.RichTextBoxSyntaxHighligt16.Name = "RichTextBoxSyntaxHighligt16"
        Me.RichTextBoxSyntaxHighligt16.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt16.TabIndex = 119
        Me.RichTextBoxSyntaxHighligt16.Text = ""
        Me.RichTextBoxSyntaxHighligt16.WordWrap = False
        Me.UltraLabel41.AutoSize = True
        Me.UltraLabel41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel41.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel41.Name = "UltraLabel41"
        Me.UltraLabel41.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel41.TabIndex = 118
        Me.UltraLabel41.Text = "text po :"
        Me.UltraLabel42.AutoSize = True
        Me.UltraLabel42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel42.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel42.Name = "UltraLabel42"
        Me.UltraLabel42.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel42.TabIndex = 117
        Me.UltraLabel42.Text = "text před :"
        Me.GroupBox12.Controls.Add(Me.UltraTextEditor23)
        Me.GroupBox12.Controls.Add(Me.UltraTextEditor24)
        Me.GroupBox12.Controls.Add(Me.UltraTextEditor25)
        Me.GroupBox12.Controls.Add(Me.Label61)
        Me.GroupBox12.Controls.Add(Me.Label62)
        Me.GroupBox12.Controls.Add(Me.Label63)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown16)
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown17)
        Me.GroupBox12.Controls.Add(Me.Label65)
        Me.GroupBox12.Controls.Add(Me.Label66)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown18)
        Me.GroupBox12.Controls.Add(Me.Label67)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown19)
        Me.GroupBox12.Controls.Add(Me.Label68)
        Me.GroupBox12.Controls.Add(Me.NumericUpDown20)
        Me.GroupBox12.Controls.Add(Me.Label69)
        Me.GroupBox12.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox12.TabIndex = 115
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Ostatní nastavení"
        Me.UltraTextEditor23.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor23.Name = "UltraTextEditor23"
        Me.UltraTextEditor23.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor23.TabIndex = 42
        Me.UltraTextEditor24.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor24.Name = "UltraTextEditor24"
        Me.UltraTextEditor24.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor24.TabIndex = 41
        Me.UltraTextEditor25.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor25.Name = "UltraTextEditor25"
        Me.UltraTextEditor25.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor25.TabIndex = 40
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(7, 212)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(88, 13)
        Me.Label61.TabIndex = 39
        Me.Label61.Text = "Třetí řídící znak"
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(7, 186)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(92, 13)
        Me.Label62.TabIndex = 37
        Me.Label62.Text = "Druhý řídící znak"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(7, 160)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(90, 13)
        Me.Label63.TabIndex = 35
        Me.Label63.Text = "První řídící znak"
        Me.NumericUpDown16.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown16.TabIndex = 34
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(7, 134)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(156, 13)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Počet říd. znaků pro odstřinutí "
        Me.NumericUpDown17.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown17.TabIndex = 32
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(7, 108)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(168, 13)
        Me.Label65.TabIndex = 31
        Me.Label65.Text = "Po tisku posunout o počet řádků :"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(263, 82)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 13)
        Me.Label66.TabIndex = 30
        Me.Label66.Text = "ms"
        Me.NumericUpDown18.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown18.TabIndex = 29
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(7, 82)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(183, 13)
        Me.Label67.TabIndex = 28
        Me.Label67.Text = "Délka impulzu pro otevření zásuvky :"
        Me.NumericUpDown19.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown19.TabIndex = 27
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(7, 56)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 13)
        Me.Label68.TabIndex = 26
        Me.Label68.Text = "Délka názvu položky :"
    End Sub

End Class
End Namespace
