Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance345 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance239 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab142 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab143 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance240 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance241 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab144 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab145 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab146 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance242 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraLabel13.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel13.TabIndex = 124
        Me.UltraLabel13.Text = "Zápatí :"
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1117, 738)
        Me.Panel6.TabIndex = 137
        Me.UltraTabPageControl28.Controls.Add(Me.GroupBox16)
        Me.UltraTabPageControl28.Controls.Add(Me.UltraLabel65)
        Me.UltraTabPageControl28.Controls.Add(Me.UltraGroupBox11)
        Me.UltraTabPageControl28.Controls.Add(Me.richZahlaviVydej)
        Me.UltraTabPageControl28.Controls.Add(Me.richZapatiVydej)
        Me.UltraTabPageControl28.Controls.Add(Me.UltraLabel78)
        Me.UltraTabPageControl28.Controls.Add(Me.Panel7)
        Me.UltraTabPageControl28.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl28.Name = "UltraTabPageControl28"
        Me.UltraTabPageControl28.Size = New System.Drawing.Size(1117, 738)
        Me.GroupBox16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox16.Controls.Add(Me.nmVydejDelkaUcelu)
        Me.GroupBox16.Controls.Add(Me.Label3)
        Me.GroupBox16.Controls.Add(Me.nmZarovnavatCastkyVyber)
        Me.GroupBox16.Controls.Add(Me.Label120)
        Me.GroupBox16.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(366, 83)
        Me.GroupBox16.TabIndex = 169
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Ostatní nastavení"
        Me.nmVydejDelkaUcelu.Location = New System.Drawing.Point(192, 48)
        Me.nmVydejDelkaUcelu.Name = "nmVydejDelkaUcelu"
        Me.nmVydejDelkaUcelu.Size = New System.Drawing.Size(65, 20)
        Me.nmVydejDelkaUcelu.TabIndex = 29
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Délka názvu účelu :"
        Me.nmZarovnavatCastkyVyber.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyVyber.Name = "nmZarovnavatCastkyVyber"
        Me.nmZarovnavatCastkyVyber.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyVyber.TabIndex = 25
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(7, 24)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(179, 13)
        Me.Label120.TabIndex = 23
        Me.Label120.Text = "Zarovnávat částky na počet znaků :"
        Appearance345.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel65.Appearance = Appearance345
        Me.UltraLabel65.AutoSize = True
        Me.UltraLabel65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel65.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel65.Name = "UltraLabel65"
        Me.UltraLabel65.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel65.TabIndex = 168
        Me.UltraLabel65.Text = "Záhlaví :"
        Appearance239.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox11.Appearance = Appearance239
        Me.UltraGroupBox11.Controls.Add(Me.UltraTabControl14)
        Me.UltraGroupBox11.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox11.Name = "UltraGroupBox11"
        Me.UltraGroupBox11.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox11.TabIndex = 164
        Me.UltraGroupBox11.Text = "Legenda"
        Me.UltraGroupBox11.WrapText = False
        Me.UltraTabControl14.Controls.Add(Me.UltraTabSharedControlsPage13)
        Me.UltraTabControl14.Controls.Add(Me.UltraTabPageControl53)
        Me.UltraTabControl14.Controls.Add(Me.UltraTabPageControl54)
        Me.UltraTabControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl14.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl14.Name = "UltraTabControl14"
        Me.UltraTabControl14.SharedControlsPage = Me.UltraTabSharedControlsPage13
        Me.UltraTabControl14.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl14.TabIndex = 0
        UltraTab142.TabPage = Me.UltraTabPageControl53
        UltraTab142.Text = "Základní informace"
        UltraTab143.TabPage = Me.UltraTabPageControl54
        UltraTab143.Text = "Display"
        Me.UltraTabControl14.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab142, UltraTab143})
        Me.UltraTabSharedControlsPage13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage13.Name = "UltraTabSharedControlsPage13"
        Me.UltraTabSharedControlsPage13.Size = New System.Drawing.Size(359, 356)
        Me.richZahlaviVydej.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviVydej.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviVydej.Name = "richZahlaviVydej"
        Me.richZahlaviVydej.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviVydej.TabIndex = 163
        Me.richZahlaviVydej.Text = ""
        Me.richZahlaviVydej.WordWrap = False
        Me.richZapatiVydej.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiVydej.Location = New System.Drawing.Point(8, 214)
        Me.richZapatiVydej.Name = "richZapatiVydej"
        Me.richZapatiVydej.Size = New System.Drawing.Size(511, 204)
        Me.richZapatiVydej.TabIndex = 162
        Me.richZapatiVydej.Text = ""
        Me.richZapatiVydej.WordWrap = False
        Appearance240.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel78.Appearance = Appearance240
        Me.UltraLabel78.AutoSize = True
        Me.UltraLabel78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel78.Location = New System.Drawing.Point(8, 194)
        Me.UltraLabel78.Name = "UltraLabel78"
        Me.UltraLabel78.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel78.TabIndex = 161
        Me.UltraLabel78.Text = "Zápatí :"
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1117, 738)
        Me.Panel7.TabIndex = 170
        Me.UltraTabPageControl55.Controls.Add(Me.GroupBox17)
        Me.UltraTabPageControl55.Controls.Add(Me.UltraLabel82)
        Me.UltraTabPageControl55.Controls.Add(Me.UltraGroupBox12)
        Me.UltraTabPageControl55.Controls.Add(Me.richZahlaviUhrada)
        Me.UltraTabPageControl55.Controls.Add(Me.richZapatiUhrada)
        Me.UltraTabPageControl55.Controls.Add(Me.UltraLabel86)
        Me.UltraTabPageControl55.Controls.Add(Me.Panel8)
        Me.UltraTabPageControl55.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl55.Name = "UltraTabPageControl55"
        Me.UltraTabPageControl55.Size = New System.Drawing.Size(1117, 738)
        Me.GroupBox17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox17.Controls.Add(Me.nmDelkaPolozkyUhrada)
        Me.GroupBox17.Controls.Add(Me.Label128)
        Me.GroupBox17.Controls.Add(Me.nmZarovnavatCastkyUhrada)
        Me.GroupBox17.Controls.Add(Me.Label129)
        Me.GroupBox17.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(366, 84)
        Me.GroupBox17.TabIndex = 185
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Ostatní nastavení"
        Me.nmDelkaPolozkyUhrada.Location = New System.Drawing.Point(192, 48)
        Me.nmDelkaPolozkyUhrada.Name = "nmDelkaPolozkyUhrada"
        Me.nmDelkaPolozkyUhrada.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozkyUhrada.TabIndex = 27
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(7, 53)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(102, 13)
        Me.Label128.TabIndex = 26
        Me.Label128.Text = "Délka názvu účelu :"
        Me.nmZarovnavatCastkyUhrada.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastkyUhrada.Name = "nmZarovnavatCastkyUhrada"
        Me.nmZarovnavatCastkyUhrada.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastkyUhrada.TabIndex = 25
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(7, 24)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(180, 13)
        Me.Label129.TabIndex = 23
        Me.Label129.Text = "Zarovnávat částku na počet znaků :"
        Appearance241.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel82.Appearance = Appearance241
        Me.UltraLabel82.AutoSize = True
        Me.UltraLabel82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel82.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel82.Name = "UltraLabel82"
        Me.UltraLabel82.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel82.TabIndex = 184
        Me.UltraLabel82.Text = "Záhlaví :"
        Appearance238.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraGroupBox12.Appearance = Appearance238
        Me.UltraGroupBox12.Controls.Add(Me.UltraTabControl15)
        Me.UltraGroupBox12.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox12.Name = "UltraGroupBox12"
        Me.UltraGroupBox12.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox12.TabIndex = 180
        Me.UltraGroupBox12.Text = "Legenda"
        Me.UltraGroupBox12.WrapText = False
        Me.UltraTabControl15.Controls.Add(Me.UltraTabSharedControlsPage15)
        Me.UltraTabControl15.Controls.Add(Me.UltraTabPageControl56)
        Me.UltraTabControl15.Controls.Add(Me.UltraTabPageControl58)
        Me.UltraTabControl15.Controls.Add(Me.UltraTabPageControl59)
        Me.UltraTabControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl15.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl15.Name = "UltraTabControl15"
        Me.UltraTabControl15.SharedControlsPage = Me.UltraTabSharedControlsPage15
        Me.UltraTabControl15.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl15.TabIndex = 0
        UltraTab144.TabPage = Me.UltraTabPageControl58
        UltraTab144.Text = "Základní informace"
        UltraTab145.TabPage = Me.UltraTabPageControl56
        UltraTab145.Text = "Odběratel"
        UltraTab146.TabPage = Me.UltraTabPageControl59
        UltraTab146.Text = "Display"
        Me.UltraTabControl15.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab144, UltraTab145, UltraTab146})
        Me.UltraTabSharedControlsPage15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage15.Name = "UltraTabSharedControlsPage15"
        Me.UltraTabSharedControlsPage15.Size = New System.Drawing.Size(359, 356)
        Me.richZahlaviUhrada.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlaviUhrada.Location = New System.Drawing.Point(8, 23)
        Me.richZahlaviUhrada.Name = "richZahlaviUhrada"
        Me.richZahlaviUhrada.Size = New System.Drawing.Size(511, 169)
        Me.richZahlaviUhrada.TabIndex = 179
        Me.richZahlaviUhrada.Text = ""
        Me.richZahlaviUhrada.WordWrap = False
        Me.richZapatiUhrada.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapatiUhrada.Location = New System.Drawing.Point(8, 214)
        Me.richZapatiUhrada.Name = "richZapatiUhrada"
        Me.richZapatiUhrada.Size = New System.Drawing.Size(511, 207)
        Me.richZapatiUhrada.TabIndex = 178
        Me.richZapatiUhrada.Text = ""
        Me.richZapatiUhrada.WordWrap = False
        Appearance242.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel86.Appearance = Appearance242
        Me.UltraLabel86.AutoSize = True
        Me.UltraLabel86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel86.Location = New System.Drawing.Point(8, 194)
        Me.UltraLabel86.Name = "UltraLabel86"
        Me.UltraLabel86.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel86.TabIndex = 177
        Me.UltraLabel86.Text = "Zápatí :"
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1117, 738)
        Me.Panel8.TabIndex = 186
        Me.UltraTabPageControl16.Controls.Add(Me.UltraTextEditor7)
        Me.UltraTabPageControl16.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl16.Name = "UltraTabPageControl16"
        Me.UltraTabPageControl16.Size = New System.Drawing.Size(359, 356)
        Appearance90.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor7.Appearance = Appearance90
        Me.UltraTextEditor7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor7.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor7.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor7.Multiline = True
        Me.UltraTextEditor7.Name = "UltraTextEditor7"
        Me.UltraTextEditor7.ReadOnly = True
        Me.UltraTextEditor7.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor7.TabIndex = 0
        Me.UltraTabPageControl14.Controls.Add(Me.UltraTextEditor5)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(359, 356)
        Appearance107.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor5.Appearance = Appearance107
        Me.UltraTextEditor5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor5.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor5.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor5.Multiline = True
        Me.UltraTextEditor5.Name = "UltraTextEditor5"
        Me.UltraTextEditor5.ReadOnly = True
        Me.UltraTextEditor5.Size = New System.Drawing.Size(305, 313)
        Me.UltraTextEditor5.TabIndex = 1
        Me.UltraTabPageControl15.Controls.Add(Me.UltraTextEditor6)
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(359, 356)
        Appearance88.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor6.Appearance = Appearance88
        Me.UltraTextEditor6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor6.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor6.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor6.Multiline = True
        Me.UltraTextEditor6.Name = "UltraTextEditor6"
        Me.UltraTextEditor6.ReadOnly = True
        Me.UltraTextEditor6.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor6.TabIndex = 1
        Me.UltraTabPageControl17.Controls.Add(Me.UltraTextEditor8)
        Me.UltraTabPageControl17.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl17.Name = "UltraTabPageControl17"
        Me.UltraTabPageControl17.Size = New System.Drawing.Size(359, 356)
        Appearance91.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor8.Appearance = Appearance91
        Me.UltraTextEditor8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor8.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor8.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor8.Multiline = True
        Me.UltraTextEditor8.Name = "UltraTextEditor8"
        Me.UltraTextEditor8.ReadOnly = True
        Me.UltraTextEditor8.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor8.TabIndex = 2
        Me.UltraTabPageControl21.Controls.Add(Me.UltraTextEditor14)
        Me.UltraTabPageControl21.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl21.Name = "UltraTabPageControl21"
        Me.UltraTabPageControl21.Size = New System.Drawing.Size(359, 356)
        Appearance92.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor14.Appearance = Appearance92
        Me.UltraTextEditor14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor14.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor14.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor14.Multiline = True
        Me.UltraTextEditor14.Name = "UltraTextEditor14"
        Me.UltraTextEditor14.ReadOnly = True
        Me.UltraTextEditor14.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor14.TabIndex = 0
        Me.UltraTabPageControl19.Controls.Add(Me.UltraTextEditor12)
        Me.UltraTabPageControl19.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl19.Name = "UltraTabPageControl19"
        Me.UltraTabPageControl19.Size = New System.Drawing.Size(359, 356)
        Appearance96.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor12.Appearance = Appearance96
        Me.UltraTextEditor12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor12.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor12.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor12.Multiline = True
        Me.UltraTextEditor12.Name = "UltraTextEditor12"
        Me.UltraTextEditor12.ReadOnly = True
        Me.UltraTextEditor12.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor12.TabIndex = 1
        Me.UltraTabPageControl20.Controls.Add(Me.UltraTextEditor13)
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(359, 356)
        Appearance93.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor13.Appearance = Appearance93
        Me.UltraTextEditor13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor13.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor13.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor13.Multiline = True
        Me.UltraTextEditor13.Name = "UltraTextEditor13"
        Me.UltraTextEditor13.ReadOnly = True
        Me.UltraTextEditor13.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor13.TabIndex = 1
        Me.UltraTabPageControl22.Controls.Add(Me.UltraTextEditor15)
        Me.UltraTabPageControl22.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl22.Name = "UltraTabPageControl22"
        Me.UltraTabPageControl22.Size = New System.Drawing.Size(359, 356)
        Appearance95.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor15.Appearance = Appearance95
        Me.UltraTextEditor15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor15.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor15.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor15.Multiline = True
        Me.UltraTextEditor15.Name = "UltraTextEditor15"
        Me.UltraTextEditor15.ReadOnly = True
        Me.UltraTextEditor15.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor15.TabIndex = 2
        Me.UltraTabPageControl33.Controls.Add(Me.UltraTextEditor28)
        Me.UltraTabPageControl33.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl33.Name = "UltraTabPageControl33"
        Me.UltraTabPageControl33.Size = New System.Drawing.Size(359, 356)
        Appearance97.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor28.Appearance = Appearance97
        Me.UltraTextEditor28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor28.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor28.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor28.Multiline = True
        Me.UltraTextEditor28.Name = "UltraTextEditor28"
        Me.UltraTextEditor28.ReadOnly = True
        Me.UltraTextEditor28.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor28.TabIndex = 0
        Me.UltraTabPageControl31.Controls.Add(Me.UltraTextEditor26)
        Me.UltraTabPageControl31.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl31.Name = "UltraTabPageControl31"
        Me.UltraTabPageControl31.Size = New System.Drawing.Size(359, 356)
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor26.Appearance = Appearance16
        Me.UltraTextEditor26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor26.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor26.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor26.Multiline = True
        Me.UltraTextEditor26.Name = "UltraTextEditor26"
        Me.UltraTextEditor26.ReadOnly = True
        Me.UltraTextEditor26.Size = New System.Drawing.Size(305, 313)
        Me.UltraTextEditor26.TabIndex = 1
        Me.UltraTabPageControl32.Controls.Add(Me.UltraTextEditor27)
        Me.UltraTabPageControl32.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl32.Name = "UltraTabPageControl32"
        Me.UltraTabPageControl32.Size = New System.Drawing.Size(359, 356)
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor27.Appearance = Appearance17
        Me.UltraTextEditor27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor27.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor27.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor27.Multiline = True
        Me.UltraTextEditor27.Name = "UltraTextEditor27"
        Me.UltraTextEditor27.ReadOnly = True
        Me.UltraTextEditor27.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor27.TabIndex = 1
        Me.UltraTabPageControl34.Controls.Add(Me.UltraTextEditor29)
        Me.UltraTabPageControl34.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl34.Name = "UltraTabPageControl34"
        Me.UltraTabPageControl34.Size = New System.Drawing.Size(359, 356)
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor29.Appearance = Appearance23
        Me.UltraTextEditor29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor29.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor29.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor29.Multiline = True
        Me.UltraTextEditor29.Name = "UltraTextEditor29"
        Me.UltraTextEditor29.ReadOnly = True
        Me.UltraTextEditor29.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor29.TabIndex = 2
        Me.UltraTabPageControl38.Controls.Add(Me.UltraTextEditor35)
        Me.UltraTabPageControl38.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl38.Name = "UltraTabPageControl38"
        Me.UltraTabPageControl38.Size = New System.Drawing.Size(359, 356)
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor35.Appearance = Appearance33
        Me.UltraTextEditor35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor35.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor35.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor35.Multiline = True
        Me.UltraTextEditor35.Name = "UltraTextEditor35"
        Me.UltraTextEditor35.ReadOnly = True
        Me.UltraTextEditor35.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor35.TabIndex = 0
        Me.UltraTabPageControl36.Controls.Add(Me.UltraTextEditor33)
        Me.UltraTabPageControl36.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl36.Name = "UltraTabPageControl36"
        Me.UltraTabPageControl36.Size = New System.Drawing.Size(359, 356)
        Appearance223.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor33.Appearance = Appearance223
        Me.UltraTextEditor33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor33.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor33.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor33.Multiline = True
        Me.UltraTextEditor33.Name = "UltraTextEditor33"
        Me.UltraTextEditor33.ReadOnly = True
        Me.UltraTextEditor33.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor33.TabIndex = 1
        Me.UltraTabPageControl37.Controls.Add(Me.UltraTextEditor34)
        Me.UltraTabPageControl37.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl37.Name = "UltraTabPageControl37"
        Me.UltraTabPageControl37.Size = New System.Drawing.Size(359, 356)
        Appearance128.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor34.Appearance = Appearance128
        Me.UltraTextEditor34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor34.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor34.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor34.Multiline = True
        Me.UltraTextEditor34.Name = "UltraTextEditor34"
        Me.UltraTextEditor34.ReadOnly = True
        Me.UltraTextEditor34.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor34.TabIndex = 1
        Me.UltraTabPageControl39.Controls.Add(Me.UltraTextEditor36)
        Me.UltraTabPageControl39.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl39.Name = "UltraTabPageControl39"
        Me.UltraTabPageControl39.Size = New System.Drawing.Size(359, 356)
        Appearance129.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor36.Appearance = Appearance129
        Me.UltraTextEditor36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor36.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor36.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor36.Multiline = True
        Me.UltraTextEditor36.Name = "UltraTextEditor36"
        Me.UltraTextEditor36.ReadOnly = True
        Me.UltraTextEditor36.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor36.TabIndex = 2
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl23)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl28)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl55)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(1121, 764)
        Me.UltraTabControl1.TabIndex = 1
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Nastavení"
        UltraTab16.TabPage = Me.UltraTabPageControl7
        UltraTab16.Text = "Formy úhrady"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Tiskopis paragonu"
        UltraTab5.TabPage = Me.UltraTabPageControl23
        UltraTab5.Text = "Tiskopis storno paragonu"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "Vklad do pokladny"
        UltraTab7.TabPage = Me.UltraTabPageControl28
        UltraTab7.Text = "Výdej z pokladny"
        UltraTab8.TabPage = Me.UltraTabPageControl55
        UltraTab8.Text = "Úhrada faktury"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab16, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8})
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1117, 738)
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(196, 77)
        Me.UltraTabPageControl12.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(1117, 738)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraButton1)
        Me.Panel1.Controls.Add(Me.UltraLabel17)
        Me.Panel1.Controls.Add(Me.UltraLabel18)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1117, 738)
        Me.Panel1.TabIndex = 1
        Me.UltraButton1.Location = New System.Drawing.Point(250, 148)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(330, 23)
        Me.UltraButton1.TabIndex = 113
        Me.UltraButton1.Text = "Kopírovat nastavení včetně návrhů pro jinou pracovní stanici "
        Me.UltraLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    End Sub

End Class
End Namespace
