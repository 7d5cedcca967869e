Namespace Setting.ActiveXControls
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        'UltraTextEditor8
        '
        Appearance19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor8.Appearance = Appearance19
        Me.UltraTextEditor8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor8.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor8.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor8.Multiline = True
        Me.UltraTextEditor8.Name = "UltraTextEditor8"
        Me.UltraTextEditor8.ReadOnly = True
        Me.UltraTextEditor8.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor8.TabIndex = 1
        '
        'UltraTabPageControl20
        '
        Me.UltraTabPageControl20.Controls.Add(Me.UltraTextEditor9)
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor9
        '
        Appearance20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor9.Appearance = Appearance20
        Me.UltraTextEditor9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor9.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor9.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor9.Multiline = True
        Me.UltraTextEditor9.Name = "UltraTextEditor9"
        Me.UltraTextEditor9.ReadOnly = True
        Me.UltraTextEditor9.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor9.TabIndex = 1
        '
        'UltraTabPageControl22
        '
        Me.UltraTabPageControl22.Controls.Add(Me.UltraTextEditor11)
        Me.UltraTabPageControl22.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl22.Name = "UltraTabPageControl22"
        Me.UltraTabPageControl22.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor11
        '
        Appearance21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor11.Appearance = Appearance21
        Me.UltraTextEditor11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor11.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor11.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor11.Multiline = True
        Me.UltraTextEditor11.Name = "UltraTextEditor11"
        Me.UltraTextEditor11.ReadOnly = True
        Me.UltraTextEditor11.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor11.TabIndex = 2
        '
        'UltraTabPageControl28
        '
        Me.UltraTabPageControl28.Controls.Add(Me.UltraTextEditor15)
        Me.UltraTabPageControl28.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl28.Name = "UltraTabPageControl28"
        Me.UltraTabPageControl28.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor15
        '
        Appearance22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor15.Appearance = Appearance22
        Me.UltraTextEditor15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor15.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor15.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor15.Multiline = True
        Me.UltraTextEditor15.Name = "UltraTextEditor15"
        Me.UltraTextEditor15.ReadOnly = True
        Me.UltraTextEditor15.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor15.TabIndex = 0
        '
        'UltraTabPageControl26
        '
        Me.UltraTabPageControl26.Controls.Add(Me.UltraTextEditor13)
        Me.UltraTabPageControl26.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl26.Name = "UltraTabPageControl26"
        Me.UltraTabPageControl26.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor13
        '
        Appearance23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor13.Appearance = Appearance23
        Me.UltraTextEditor13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor13.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor13.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor13.Multiline = True
        Me.UltraTextEditor13.Name = "UltraTextEditor13"
        Me.UltraTextEditor13.ReadOnly = True
        Me.UltraTextEditor13.Size = New System.Drawing.Size(305, 313)
        Me.UltraTextEditor13.TabIndex = 1
        '
        'UltraTabPageControl27
        '
        Me.UltraTabPageControl27.Controls.Add(Me.UltraTextEditor14)
        Me.UltraTabPageControl27.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl27.Name = "UltraTabPageControl27"
        Me.UltraTabPageControl27.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor14
        '
        Appearance24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor14.Appearance = Appearance24
        Me.UltraTextEditor14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor14.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor14.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor14.Multiline = True
        Me.UltraTextEditor14.Name = "UltraTextEditor14"
        Me.UltraTextEditor14.ReadOnly = True
        Me.UltraTextEditor14.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor14.TabIndex = 1
        '
        'UltraTabPageControl29
        '
        Me.UltraTabPageControl29.Controls.Add(Me.UltraTextEditor16)
        Me.UltraTabPageControl29.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl29.Name = "UltraTabPageControl29"
        Me.UltraTabPageControl29.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor16
        '
        Appearance25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor16.Appearance = Appearance25
        Me.UltraTextEditor16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor16.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor16.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor16.Multiline = True
        Me.UltraTextEditor16.Name = "UltraTextEditor16"
        Me.UltraTextEditor16.ReadOnly = True
        Me.UltraTextEditor16.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor16.TabIndex = 2
        '
        'UltraTabPageControl33
        '
        Me.UltraTabPageControl33.Controls.Add(Me.UltraTextEditor21)
        Me.UltraTabPageControl33.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl33.Name = "UltraTabPageControl33"
        Me.UltraTabPageControl33.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor21
        '
        Appearance26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor21.Appearance = Appearance26
        Me.UltraTextEditor21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor21.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor21.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor21.Multiline = True
        Me.UltraTextEditor21.Name = "UltraTextEditor21"
        Me.UltraTextEditor21.ReadOnly = True
        Me.UltraTextEditor21.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor21.TabIndex = 0
        '
        'UltraTabPageControl31
        '
        Me.UltraTabPageControl31.Controls.Add(Me.UltraTextEditor19)
        Me.UltraTabPageControl31.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl31.Name = "UltraTabPageControl31"
        Me.UltraTabPageControl31.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor19
        '
        Appearance27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor19.Appearance = Appearance27
        Me.UltraTextEditor19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor19.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor19.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor19.Multiline = True
        Me.UltraTextEditor19.Name = "UltraTextEditor19"
        Me.UltraTextEditor19.ReadOnly = True
        Me.UltraTextEditor19.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor19.TabIndex = 1
        '
        'UltraTabPageControl32
        '
        Me.UltraTabPageControl32.Controls.Add(Me.UltraTextEditor20)
        Me.UltraTabPageControl32.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl32.Name = "UltraTabPageControl32"
        Me.UltraTabPageControl32.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor20
        '
        Appearance28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor20.Appearance = Appearance28
        Me.UltraTextEditor20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor20.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor20.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor20.Multiline = True
        Me.UltraTextEditor20.Name = "UltraTextEditor20"
        Me.UltraTextEditor20.ReadOnly = True
        Me.UltraTextEditor20.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor20.TabIndex = 1
        '
        'UltraTabPageControl34
        '
        Me.UltraTabPageControl34.Controls.Add(Me.UltraTextEditor22)
        Me.UltraTabPageControl34.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl34.Name = "UltraTabPageControl34"
        Me.UltraTabPageControl34.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor22
        '
        Appearance29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor22.Appearance = Appearance29
        Me.UltraTextEditor22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor22.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor22.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor22.Multiline = True
        Me.UltraTextEditor22.Name = "UltraTextEditor22"
        Me.UltraTextEditor22.ReadOnly = True
        Me.UltraTextEditor22.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor22.TabIndex = 2
        '
        'UltraTabPageControl39
        '
        Me.UltraTabPageControl39.Controls.Add(Me.UltraTextEditor26)
        Me.UltraTabPageControl39.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl39.Name = "UltraTabPageControl39"
        Me.UltraTabPageControl39.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor26
        '
        Appearance30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor26.Appearance = Appearance30
        Me.UltraTextEditor26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor26.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor26.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor26.Multiline = True
        Me.UltraTextEditor26.Name = "UltraTextEditor26"
        Me.UltraTextEditor26.ReadOnly = True
        Me.UltraTextEditor26.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor26.TabIndex = 0
        '
        'UltraTabPageControl37
        '
        Me.UltraTabPageControl37.Controls.Add(Me.UltraTextEditor24)
        Me.UltraTabPageControl37.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl37.Name = "UltraTabPageControl37"
        Me.UltraTabPageControl37.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor24
        '
        Appearance31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor24.Appearance = Appearance31
        Me.UltraTextEditor24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor24.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor24.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor24.Multiline = True
        Me.UltraTextEditor24.Name = "UltraTextEditor24"
        Me.UltraTextEditor24.ReadOnly = True
        Me.UltraTextEditor24.Size = New System.Drawing.Size(305, 313)
        Me.UltraTextEditor24.TabIndex = 1
        '
        'UltraTabPageControl38
        '
        Me.UltraTabPageControl38.Controls.Add(Me.UltraTextEditor25)
        Me.UltraTabPageControl38.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl38.Name = "UltraTabPageControl38"
        Me.UltraTabPageControl38.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor25
        '
        Appearance32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor25.Appearance = Appearance32
        Me.UltraTextEditor25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor25.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor25.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor25.Multiline = True
        Me.UltraTextEditor25.Name = "UltraTextEditor25"
        Me.UltraTextEditor25.ReadOnly = True
        Me.UltraTextEditor25.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor25.TabIndex = 1
        '
        'UltraTabPageControl40
        '
        Me.UltraTabPageControl40.Controls.Add(Me.UltraTextEditor27)
        Me.UltraTabPageControl40.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl40.Name = "UltraTabPageControl40"
        Me.UltraTabPageControl40.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor27
        '
        Appearance33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor27.Appearance = Appearance33
        Me.UltraTextEditor27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor27.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor27.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor27.Multiline = True
        Me.UltraTextEditor27.Name = "UltraTextEditor27"
        Me.UltraTextEditor27.ReadOnly = True
        Me.UltraTextEditor27.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor27.TabIndex = 2
        '
        'UltraTabPageControl45
        '
        Me.UltraTabPageControl45.Controls.Add(Me.UltraTextEditor34)
        Me.UltraTabPageControl45.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl45.Name = "UltraTabPageControl45"
        Me.UltraTabPageControl45.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor34
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor34.Appearance = Appearance13
        Me.UltraTextEditor34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor34.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor34.Location = New System.Drawing.Point(21, 25)
        Me.UltraTextEditor34.Multiline = True
        Me.UltraTextEditor34.Name = "UltraTextEditor34"
        Me.UltraTextEditor34.ReadOnly = True
        Me.UltraTextEditor34.Size = New System.Drawing.Size(305, 314)
        Me.UltraTextEditor34.TabIndex = 0
        '
        'UltraTabPageControl43
        '
        Me.UltraTabPageControl43.Controls.Add(Me.UltraTextEditor32)
        Me.UltraTabPageControl43.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl43.Name = "UltraTabPageControl43"
        Me.UltraTabPageControl43.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor32
        '
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor32.Appearance = Appearance15
        Me.UltraTextEditor32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor32.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor32.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor32.Multiline = True
        Me.UltraTextEditor32.Name = "UltraTextEditor32"
        Me.UltraTextEditor32.ReadOnly = True
        Me.UltraTextEditor32.Size = New System.Drawing.Size(305, 295)
        Me.UltraTextEditor32.TabIndex = 1
        '
        'UltraTabPageControl44
        '
        Me.UltraTabPageControl44.Controls.Add(Me.UltraTextEditor33)
        Me.UltraTabPageControl44.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl44.Name = "UltraTabPageControl44"
        Me.UltraTabPageControl44.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor33
        '
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor33.Appearance = Appearance16
        Me.UltraTextEditor33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor33.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor33.Location = New System.Drawing.Point(27, 25)
        Me.UltraTextEditor33.Multiline = True
        Me.UltraTextEditor33.Name = "UltraTextEditor33"
        Me.UltraTextEditor33.ReadOnly = True
        Me.UltraTextEditor33.Size = New System.Drawing.Size(305, 305)
        Me.UltraTextEditor33.TabIndex = 1
        '
        'UltraTabPageControl46
        '
        Me.UltraTabPageControl46.Controls.Add(Me.UltraTextEditor35)
        Me.UltraTabPageControl46.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl46.Name = "UltraTabPageControl46"
        Me.UltraTabPageControl46.Size = New System.Drawing.Size(359, 356)
        '
        'UltraTextEditor35
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor35.Appearance = Appearance17
        Me.UltraTextEditor35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltraTextEditor35.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraTextEditor35.Location = New System.Drawing.Point(27, 27)
        Me.UltraTextEditor35.Multiline = True
        Me.UltraTextEditor35.Name = "UltraTextEditor35"
        Me.UltraTextEditor35.ReadOnly = True
        Me.UltraTextEditor35.Size = New System.Drawing.Size(305, 303)
        Me.UltraTextEditor35.TabIndex = 2
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl23)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(1045, 725)
        Me.UltraTabControl1.TabIndex = 0
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "Nastavení"
        Tab2.TabPage = Me.UltraTabPageControl2
        Tab2.Text = "Tiskopis paragonu"
        Tab3.TabPage = Me.UltraTabPageControl6
        Tab3.Text = "Tiskopis kopie paragonu"
        Tab4.TabPage = Me.UltraTabPageControl23
        Tab4.Text = "Tiskopis storno paragonu"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3, Tab4})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1041, 699)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(1041, 699)
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(1041, 699)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraCheckEditor1)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1041, 699)
        Me.Panel1.TabIndex = 1
        '
        'UltraCheckEditor1
        '
        Me.UltraCheckEditor1.Location = New System.Drawing.Point(13, 13)
        Me.UltraCheckEditor1.Name = "UltraCheckEditor1"
        Me.UltraCheckEditor1.Size = New System.Drawing.Size(1005, 20)
        Me.UltraCheckEditor1.TabIndex = 110
        Me.UltraCheckEditor1.Text = "K tomuto počítačí je připojen fiskální modul"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.UltraButton2)
        Me.GroupBox5.Controls.Add(Me.UltraTextEditor1)
        Me.GroupBox5.Location = New System.Drawing.Point(250, 39)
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
        Me.GroupBox6.Location = New System.Drawing.Point(8, 42)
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
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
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
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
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
        Me.UltraComboEditor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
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
        Me.UltraComboEditor4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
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
        Me.UltraComboEditor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor5.Location = New System.Drawing.Point(128, 54)
        Me.UltraComboEditor5.Name = "UltraComboEditor5"
        Me.UltraComboEditor5.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor5.TabIndex = 11
        '
        'UltraComboEditor6
        '
        Me.UltraComboEditor6.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.UltraComboEditor6.Location = New System.Drawing.Point(128, 18)
        Me.UltraComboEditor6.Name = "UltraComboEditor6"
        Me.UltraComboEditor6.Size = New System.Drawing.Size(76, 21)
        Me.UltraComboEditor6.TabIndex = 10
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt1)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt2)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel17)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel18)
        Me.UltraTabPageControl13.Controls.Add(Me.GroupBox7)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel19)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraButton3)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt3)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel20)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt4)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel21)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel22)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt5)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel23)
        Me.UltraTabPageControl13.Controls.Add(Me.RichTextBoxSyntaxHighligt6)
        Me.UltraTabPageControl13.Controls.Add(Me.UltraLabel24)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(1041, 699)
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
        'UltraLabel17
        '
        Me.UltraLabel17.AutoSize = True
        Me.UltraLabel17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel17.TabIndex = 118
        Me.UltraLabel17.Text = "text po :"
        '
        'UltraLabel18
        '
        Me.UltraLabel18.AutoSize = True
        Me.UltraLabel18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel18.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel18.TabIndex = 117
        Me.UltraLabel18.Text = "text před :"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown5)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Location = New System.Drawing.Point(566, 460)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(364, 173)
        Me.GroupBox7.TabIndex = 115
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ostatní nastavení"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(195, 140)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown1.TabIndex = 32
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 145)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(168, 13)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Po tisku posunout o počet řádků :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(266, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "ms"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(195, 114)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDown2.TabIndex = 29
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 119)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(183, 13)
    End Sub

End Class
End Namespace
