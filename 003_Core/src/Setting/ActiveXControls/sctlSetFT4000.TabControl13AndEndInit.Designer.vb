Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'UltraTabPageControl43
        '
        Me.UltraTabPageControl43.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl43.Name = "UltraTabPageControl43"
        Me.UltraTabPageControl43.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor41
        '
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor41.Appearance = Appearance4
        Me.UltraTextEditor41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor41.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor41.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor41.Multiline = True
        Me.UltraTextEditor41.Name = "UltraTextEditor41"
        Me.UltraTextEditor41.ReadOnly = True
        Me.UltraTextEditor41.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor41.TabIndex = 1
        '
        'UltraTabPageControl44
        '
        Me.UltraTabPageControl44.Controls.Add(Me.UltraTextEditor42)
        Me.UltraTabPageControl44.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl44.Name = "UltraTabPageControl44"
        Me.UltraTabPageControl44.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor42
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor42.Appearance = Appearance5
        Me.UltraTextEditor42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor42.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor42.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor42.Multiline = True
        Me.UltraTextEditor42.Name = "UltraTextEditor42"
        Me.UltraTextEditor42.ReadOnly = True
        Me.UltraTextEditor42.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor42.TabIndex = 0
        '
        'UltraTabControl8
        '
        Me.UltraTabControl8.Controls.Add(Me.UltraTabPageControl29)
        Me.UltraTabControl8.Controls.Add(Me.UltraTabPageControl30)
        Me.UltraTabControl8.Controls.Add(Me.UltraTabPageControl35)
        Me.UltraTabControl8.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl8.Name = "UltraTabControl8"
        Me.UltraTabControl8.SharedControlsPage = Me.UltraTabSharedControlsPage8
        Me.UltraTabControl8.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl8.TabIndex = 0
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.UltraTextEditor43)
        Me.GroupBox15.Controls.Add(Me.UltraTextEditor44)
        Me.GroupBox15.Controls.Add(Me.UltraTextEditor45)
        Me.GroupBox15.Controls.Add(Me.Label103)
        Me.GroupBox15.Controls.Add(Me.Label104)
        Me.GroupBox15.Controls.Add(Me.Label105)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown31)
        Me.GroupBox15.Controls.Add(Me.Label106)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown32)
        Me.GroupBox15.Controls.Add(Me.Label107)
        Me.GroupBox15.Controls.Add(Me.Label108)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown33)
        Me.GroupBox15.Controls.Add(Me.Label109)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown34)
        Me.GroupBox15.Controls.Add(Me.Label110)
        Me.GroupBox15.Controls.Add(Me.NumericUpDown35)
        Me.GroupBox15.Controls.Add(Me.Label111)
        Me.GroupBox15.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox15.TabIndex = 153
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Ostatní nastavení"
        '
        'UltraTextEditor43
        '
        Me.UltraTextEditor43.Location = New System.Drawing.Point(192, 204)
        Me.UltraTextEditor43.Name = "UltraTextEditor43"
        Me.UltraTextEditor43.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor43.TabIndex = 42
        '
        'UltraTextEditor44
        '
        Me.UltraTextEditor44.Location = New System.Drawing.Point(192, 182)
        Me.UltraTextEditor44.Name = "UltraTextEditor44"
        Me.UltraTextEditor44.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor44.TabIndex = 41
        '
        'UltraTextEditor45
        '
        Me.UltraTextEditor45.Location = New System.Drawing.Point(192, 160)
        Me.UltraTextEditor45.Name = "UltraTextEditor45"
        Me.UltraTextEditor45.Size = New System.Drawing.Size(65, 21)
        Me.UltraTextEditor45.TabIndex = 40
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(7, 212)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(88, 13)
        Me.Label103.TabIndex = 39
        Me.Label103.Text = "Třetí řídící znak"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(7, 186)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(92, 13)
        Me.Label104.TabIndex = 37
        Me.Label104.Text = "Druhý řídící znak"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(7, 160)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(90, 13)
        Me.Label105.TabIndex = 35
        Me.Label105.Text = "První řídící znak"
        '
        'NumericUpDown31
        '
        Me.NumericUpDown31.Location = New System.Drawing.Point(192, 129)
        Me.NumericUpDown31.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown31.Name = "NumericUpDown31"
        Me.NumericUpDown31.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown31.TabIndex = 34
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 134)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(156, 13)
        Me.Label106.TabIndex = 33
        Me.Label106.Text = "Počet říd. znaků pro odstřinutí "
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.Location = New System.Drawing.Point(192, 103)
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown32.TabIndex = 32
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(7, 108)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(168, 13)
        Me.Label107.TabIndex = 31
        Me.Label107.Text = "Po tisku posunout o počet řádků :"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(263, 82)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(20, 13)
        Me.Label108.TabIndex = 30
        Me.Label108.Text = "ms"
        '
        'NumericUpDown33
        '
        Me.NumericUpDown33.Location = New System.Drawing.Point(192, 77)
        Me.NumericUpDown33.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown33.Name = "NumericUpDown33"
        Me.NumericUpDown33.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown33.TabIndex = 29
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(7, 82)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(183, 13)
        Me.Label109.TabIndex = 28
        Me.Label109.Text = "Délka impulzu pro otevření zásuvky :"
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.Location = New System.Drawing.Point(192, 49)
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown34.TabIndex = 27
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(7, 56)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(112, 13)
        Me.Label110.TabIndex = 26
        Me.Label110.Text = "Délka názvu položky :"
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.Location = New System.Drawing.Point(192, 20)
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown35.TabIndex = 25
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(7, 23)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(179, 13)
        Me.Label111.TabIndex = 23
        Me.Label111.Text = "Zarovnávat částky na počet znaků :"
        '
        'UltraLabel61
        '
        Me.UltraLabel61.AutoSize = True
        Me.UltraLabel61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel61.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel61.Name = "UltraLabel61"
        Me.UltraLabel61.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel61.TabIndex = 152
        Me.UltraLabel61.Text = "Záhlaví :"
        '
        'UltraLabel62
        '
        Me.UltraLabel62.AutoSize = True
        Me.UltraLabel62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel62.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel62.Name = "UltraLabel62"
        Me.UltraLabel62.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel62.TabIndex = 151
        Me.UltraLabel62.Text = "text po :"
        '
        'UltraLabel63
        '
        Me.UltraLabel63.AutoSize = True
        Me.UltraLabel63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel63.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel63.Name = "UltraLabel63"
        Me.UltraLabel63.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel63.TabIndex = 150
        Me.UltraLabel63.Text = "text před :"
        '
        'UltraLabel64
        '
        Me.UltraLabel64.AutoSize = True
        Me.UltraLabel64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel64.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel64.Name = "UltraLabel64"
        Me.UltraLabel64.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel64.TabIndex = 146
        Me.UltraLabel64.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        '
        'UltraGroupBox9
        '
        Me.UltraGroupBox9.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox9.Name = "UltraGroupBox9"
        Me.UltraGroupBox9.Size = New System.Drawing.Size(200, 110)
        Me.UltraGroupBox9.TabIndex = 0
        '
        'UltraTabControl13
        '
        Me.UltraTabControl13.Controls.Add(Me.UltraTabSharedControlsPage12)
        Me.UltraTabControl13.Controls.Add(Me.UltraTabPageControl45)
        Me.UltraTabControl13.Controls.Add(Me.UltraTabPageControl46)
        Me.UltraTabControl13.Controls.Add(Me.UltraTabPageControl50)
        Me.UltraTabControl13.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl13.Name = "UltraTabControl13"
        Me.UltraTabControl13.SharedControlsPage = Me.UltraTabSharedControlsPage12
        Me.UltraTabControl13.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl13.TabIndex = 0
        '
        'UltraTabSharedControlsPage12
        '
        Me.UltraTabSharedControlsPage12.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage12.Name = "UltraTabSharedControlsPage12"
        Me.UltraTabSharedControlsPage12.Size = New System.Drawing.Size(196, 77)
        '
        'UltraTabPageControl45
        '
        Me.UltraTabPageControl45.Controls.Add(Me.UltraTextEditor46)
        Me.UltraTabPageControl45.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl45.Name = "UltraTabPageControl45"
        Me.UltraTabPageControl45.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor46
        '
        Appearance7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor46.Appearance = Appearance7
        Me.UltraTextEditor46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor46.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor46.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor46.Multiline = True
        Me.UltraTextEditor46.Name = "UltraTextEditor46"
        Me.UltraTextEditor46.ReadOnly = True
        Me.UltraTextEditor46.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor46.TabIndex = 1
        '
        'UltraTabPageControl46
        '
        Me.UltraTabPageControl46.Controls.Add(Me.UltraTextEditor47)
        Me.UltraTabPageControl46.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl46.Name = "UltraTabPageControl46"
        Me.UltraTabPageControl46.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor47
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor47.Appearance = Appearance8
        Me.UltraTextEditor47.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor47.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor47.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor47.Multiline = True
        Me.UltraTextEditor47.Name = "UltraTextEditor47"
        Me.UltraTextEditor47.ReadOnly = True
        Me.UltraTextEditor47.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor47.TabIndex = 1
        '
        'UltraTabPageControl50
        '
        Me.UltraTabPageControl50.Controls.Add(Me.UltraTextEditor48)
        Me.UltraTabPageControl50.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl50.Name = "UltraTabPageControl50"
        Me.UltraTabPageControl50.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor48
        '
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor48.Appearance = Appearance9
        Me.UltraTextEditor48.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor48.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor48.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor48.Multiline = True
        Me.UltraTextEditor48.Name = "UltraTextEditor48"
        Me.UltraTextEditor48.ReadOnly = True
        Me.UltraTextEditor48.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor48.TabIndex = 0
        '
        'RichTextBoxSyntaxHighligt30
        '
        Me.RichTextBoxSyntaxHighligt30.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt30.Location = New System.Drawing.Point(98, 462)
        Me.RichTextBoxSyntaxHighligt30.Multiline = False
        Me.RichTextBoxSyntaxHighligt30.Name = "RichTextBoxSyntaxHighligt30"
        Me.RichTextBoxSyntaxHighligt30.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt30.TabIndex = 138
        Me.RichTextBoxSyntaxHighligt30.Text = ""
        Me.RichTextBoxSyntaxHighligt30.WordWrap = False
        '
        'RichTextBoxSyntaxHighligt29
        '
        Me.RichTextBoxSyntaxHighligt29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichTextBoxSyntaxHighligt29.Location = New System.Drawing.Point(98, 490)
        Me.RichTextBoxSyntaxHighligt29.Multiline = False
        Me.RichTextBoxSyntaxHighligt29.Name = "RichTextBoxSyntaxHighligt29"
        Me.RichTextBoxSyntaxHighligt29.Size = New System.Drawing.Size(421, 18)
        Me.RichTextBoxSyntaxHighligt29.TabIndex = 154
        Me.RichTextBoxSyntaxHighligt29.Text = ""
        Me.RichTextBoxSyntaxHighligt29.WordWrap = False
        '
        'sctlSetFT4000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "sctlSetFT4000"
        Me.Size = New System.Drawing.Size(1121, 764)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.txtZakladniInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.txtAdresy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl60.ResumeLayout(False)
        Me.UltraTabPageControl60.PerformLayout()
        CType(Me.txtPolozky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.txtSouhrnDPH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.txtDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl48.ResumeLayout(False)
        Me.UltraTabPageControl48.PerformLayout()
        CType(Me.txtZakladniInfoStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl42.ResumeLayout(False)
        Me.UltraTabPageControl42.PerformLayout()
        CType(Me.txtAdresyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl61.ResumeLayout(False)
        Me.UltraTabPageControl61.PerformLayout()
        CType(Me.txtPoložkyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl47.ResumeLayout(False)
        Me.UltraTabPageControl47.PerformLayout()
        CType(Me.txtSouhrnDPHStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl49.ResumeLayout(False)
        Me.UltraTabPageControl49.PerformLayout()
        CType(Me.txtDisplayStorno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.txtZakladniInfoVklad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl11.PerformLayout()
        CType(Me.txtGrafikaVklad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl53.ResumeLayout(False)
        Me.UltraTabPageControl53.PerformLayout()
        CType(Me.txtZakladniInfoVyber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl54.ResumeLayout(False)
        Me.UltraTabPageControl54.PerformLayout()
        CType(Me.txtGrafikaVyber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl58.ResumeLayout(False)
        Me.UltraTabPageControl58.PerformLayout()
        CType(Me.txtZakladniInfoUhrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl56.ResumeLayout(False)
        Me.UltraTabPageControl56.PerformLayout()
        CType(Me.txtAdresyUhrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl59.ResumeLayout(False)
        Me.UltraTabPageControl59.PerformLayout()
        CType(Me.txtGrafikaUhrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.set_Ctecka_Fill_Panel.ResumeLayout(False)
        Me.set_Ctecka_Fill_Panel.PerformLayout()
        CType(Me.txtFiskalName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPL10Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPL9Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPL8Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPL7Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPL6Mena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPlatebniKarta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPL10Popis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowStravenky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPL9Popis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowSeky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPL8Popis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPL6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPL7Popis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPL7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPL6Popis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPL8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPL10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPL9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.grdFormaUhrady, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.mnZarovnatKusy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDelkaPolozky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastky, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.UltraTabPageControl23.ResumeLayout(False)
        Me.UltraTabPageControl23.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.nmZarovnatKusyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDelkaPolozkyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastkyStorno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox10.ResumeLayout(False)
        CType(Me.UltraTabControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl12.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nmVkladDelkaUcelu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastkyVklad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl3.ResumeLayout(False)
        Me.UltraTabPageControl28.ResumeLayout(False)
        Me.UltraTabPageControl28.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.nmVydejDelkaUcelu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastkyVyber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox11.ResumeLayout(False)
        CType(Me.UltraTabControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl14.ResumeLayout(False)
        Me.UltraTabPageControl55.ResumeLayout(False)
        Me.UltraTabPageControl55.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.nmDelkaPolozkyUhrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZarovnavatCastkyUhrada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox12.ResumeLayout(False)
        CType(Me.UltraTabControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl15.ResumeLayout(False)
        Me.UltraTabPageControl16.ResumeLayout(False)
        Me.UltraTabPageControl16.PerformLayout()
        CType(Me.UltraTextEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl14.ResumeLayout(False)
        Me.UltraTabPageControl14.PerformLayout()
        CType(Me.UltraTextEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl15.ResumeLayout(False)
        Me.UltraTabPageControl15.PerformLayout()
        CType(Me.UltraTextEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl17.ResumeLayout(False)
        Me.UltraTabPageControl17.PerformLayout()
        CType(Me.UltraTextEditor8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl21.ResumeLayout(False)
        Me.UltraTabPageControl21.PerformLayout()
        CType(Me.UltraTextEditor14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl19.ResumeLayout(False)
        Me.UltraTabPageControl19.PerformLayout()
        CType(Me.UltraTextEditor12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl20.ResumeLayout(False)
        Me.UltraTabPageControl20.PerformLayout()
        CType(Me.UltraTextEditor13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl22.ResumeLayout(False)
        Me.UltraTabPageControl22.PerformLayout()
        CType(Me.UltraTextEditor15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl33.ResumeLayout(False)
        Me.UltraTabPageControl33.PerformLayout()
        CType(Me.UltraTextEditor28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl31.ResumeLayout(False)
        Me.UltraTabPageControl31.PerformLayout()
        CType(Me.UltraTextEditor26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl32.ResumeLayout(False)
        Me.UltraTabPageControl32.PerformLayout()
        CType(Me.UltraTextEditor27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl34.ResumeLayout(False)
        Me.UltraTabPageControl34.PerformLayout()
        CType(Me.UltraTextEditor29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl38.ResumeLayout(False)
        Me.UltraTabPageControl38.PerformLayout()
        CType(Me.UltraTextEditor35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl36.ResumeLayout(False)
        Me.UltraTabPageControl36.PerformLayout()
        CType(Me.UltraTextEditor33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl37.ResumeLayout(False)
        Me.UltraTabPageControl37.PerformLayout()
        CType(Me.UltraTextEditor34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl39.ResumeLayout(False)
        Me.UltraTabPageControl39.PerformLayout()
        CType(Me.UltraTextEditor36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.UltraTextEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.UltraNumericEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.UltraTabPageControl13.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.UltraTextEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.UltraTabControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl5.ResumeLayout(False)
        Me.UltraTabPageControl18.ResumeLayout(False)
        Me.UltraTabPageControl18.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.UltraTextEditor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.UltraTabControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl6.ResumeLayout(False)
        Me.UltraTabPageControl24.ResumeLayout(False)
        Me.UltraTabPageControl24.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.UltraTextEditor16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl7.ResumeLayout(False)
        Me.UltraTabPageControl25.ResumeLayout(False)
        Me.UltraTabPageControl25.PerformLayout()
        CType(Me.UltraTextEditor19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl26.ResumeLayout(False)
        Me.UltraTabPageControl26.PerformLayout()
        CType(Me.UltraTextEditor20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl27.ResumeLayout(False)
        Me.UltraTabPageControl27.PerformLayout()
        CType(Me.UltraTextEditor21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl4.ResumeLayout(False)
        Me.UltraTabPageControl29.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.UltraTextEditor22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.UltraNumericEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl30.ResumeLayout(False)
        Me.UltraTabPageControl30.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.UltraTextEditor23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox6.ResumeLayout(False)
        CType(Me.UltraTabControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl9.ResumeLayout(False)
        Me.UltraTabPageControl35.ResumeLayout(False)
        Me.UltraTabPageControl35.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.UltraTextEditor30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox7.ResumeLayout(False)
        CType(Me.UltraTabControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl10.ResumeLayout(False)
        Me.UltraTabPageControl40.ResumeLayout(False)
        Me.UltraTabPageControl40.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.UltraTextEditor37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl11.ResumeLayout(False)
        Me.UltraTabPageControl41.ResumeLayout(False)
        Me.UltraTabPageControl41.PerformLayout()
        CType(Me.UltraTextEditor40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl43.ResumeLayout(False)
        Me.UltraTabPageControl43.PerformLayout()
        CType(Me.UltraTextEditor41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl44.ResumeLayout(False)
        Me.UltraTabPageControl44.PerformLayout()
        CType(Me.UltraTextEditor42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl8.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.UltraTextEditor43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTextEditor45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl13.ResumeLayout(False)
        Me.UltraTabPageControl45.ResumeLayout(False)
        Me.UltraTabPageControl45.PerformLayout()
        CType(Me.UltraTextEditor46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl46.ResumeLayout(False)
        Me.UltraTabPageControl46.PerformLayout()
        CType(Me.UltraTextEditor47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl50.ResumeLayout(False)
        Me.UltraTabPageControl50.PerformLayout()
        CType(Me.UltraTextEditor48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
