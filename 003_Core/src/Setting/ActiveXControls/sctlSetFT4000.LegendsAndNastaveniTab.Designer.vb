Namespace Setting.ActiveXControls
Partial Class sctlSetFT4000
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'txtZakladniInfo
        '
        Me.txtZakladniInfo.Name = "txtZakladniInfo"
        Me.txtZakladniInfo.ReadOnly = True
        Me.txtZakladniInfo.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfo.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtAdresy)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(359, 356)
        '
        'txtAdresy
        '
        Appearance77.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresy.Appearance = Appearance77
        Me.txtAdresy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresy.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresy.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresy.Multiline = True
        Me.txtAdresy.Name = "txtAdresy"
        Me.txtAdresy.ReadOnly = True
        Me.txtAdresy.Size = New System.Drawing.Size(305, 313)
        Me.txtAdresy.TabIndex = 1
        '
        'UltraTabPageControl60
        '
        Me.UltraTabPageControl60.Controls.Add(Me.txtPolozky)
        Me.UltraTabPageControl60.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl60.Name = "UltraTabPageControl60"
        Me.UltraTabPageControl60.Size = New System.Drawing.Size(359, 356)
        '
        'txtPolozky
        '
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPolozky.Appearance = Appearance36
        Me.txtPolozky.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPolozky.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtPolozky.Location = New System.Drawing.Point(27, 21)
        Me.txtPolozky.Multiline = True
        Me.txtPolozky.Name = "txtPolozky"
        Me.txtPolozky.ReadOnly = True
        Me.txtPolozky.Size = New System.Drawing.Size(305, 314)
        Me.txtPolozky.TabIndex = 1
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.txtSouhrnDPH)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(359, 356)
        '
        'txtSouhrnDPH
        '
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPH.Appearance = Appearance14
        Me.txtSouhrnDPH.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPH.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtSouhrnDPH.Location = New System.Drawing.Point(27, 25)
        Me.txtSouhrnDPH.Multiline = True
        Me.txtSouhrnDPH.Name = "txtSouhrnDPH"
        Me.txtSouhrnDPH.ReadOnly = True
        Me.txtSouhrnDPH.Size = New System.Drawing.Size(305, 303)
        Me.txtSouhrnDPH.TabIndex = 1
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.txtDisplay)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(359, 356)
        '
        'txtDisplay
        '
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDisplay.Appearance = Appearance18
        Me.txtDisplay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDisplay.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtDisplay.Location = New System.Drawing.Point(27, 27)
        Me.txtDisplay.Multiline = True
        Me.txtDisplay.Name = "txtDisplay"
        Me.txtDisplay.ReadOnly = True
        Me.txtDisplay.Size = New System.Drawing.Size(305, 303)
        Me.txtDisplay.TabIndex = 2
        '
        'UltraTabPageControl48
        '
        Me.UltraTabPageControl48.Controls.Add(Me.txtZakladniInfoStorno)
        Me.UltraTabPageControl48.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl48.Name = "UltraTabPageControl48"
        Me.UltraTabPageControl48.Size = New System.Drawing.Size(359, 356)
        '
        'txtZakladniInfoStorno
        '
        Appearance54.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoStorno.Appearance = Appearance54
        Me.txtZakladniInfoStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoStorno.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoStorno.Multiline = True
        Me.txtZakladniInfoStorno.Name = "txtZakladniInfoStorno"
        Me.txtZakladniInfoStorno.ReadOnly = True
        Me.txtZakladniInfoStorno.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoStorno.TabIndex = 0
        '
        'UltraTabPageControl42
        '
        Me.UltraTabPageControl42.Controls.Add(Me.txtAdresyStorno)
        Me.UltraTabPageControl42.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl42.Name = "UltraTabPageControl42"
        Me.UltraTabPageControl42.Size = New System.Drawing.Size(359, 356)
        '
        'txtAdresyStorno
        '
        Appearance5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyStorno.Appearance = Appearance5
        Me.txtAdresyStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresyStorno.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresyStorno.Multiline = True
        Me.txtAdresyStorno.Name = "txtAdresyStorno"
        Me.txtAdresyStorno.ReadOnly = True
        Me.txtAdresyStorno.Size = New System.Drawing.Size(305, 295)
        Me.txtAdresyStorno.TabIndex = 1
        '
        'UltraTabPageControl61
        '
        Me.UltraTabPageControl61.Controls.Add(Me.txtPoložkyStorno)
        Me.UltraTabPageControl61.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl61.Name = "UltraTabPageControl61"
        Me.UltraTabPageControl61.Size = New System.Drawing.Size(359, 356)
        '
        'txtPoložkyStorno
        '
        Appearance51.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPoložkyStorno.Appearance = Appearance51
        Me.txtPoložkyStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPoložkyStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtPoložkyStorno.Location = New System.Drawing.Point(27, 31)
        Me.txtPoložkyStorno.Multiline = True
        Me.txtPoložkyStorno.Name = "txtPoložkyStorno"
        Me.txtPoložkyStorno.ReadOnly = True
        Me.txtPoložkyStorno.Size = New System.Drawing.Size(305, 295)
        Me.txtPoložkyStorno.TabIndex = 2
        '
        'UltraTabPageControl47
        '
        Me.UltraTabPageControl47.Controls.Add(Me.txtSouhrnDPHStorno)
        Me.UltraTabPageControl47.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl47.Name = "UltraTabPageControl47"
        Me.UltraTabPageControl47.Size = New System.Drawing.Size(359, 356)
        '
        'txtSouhrnDPHStorno
        '
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHStorno.Appearance = Appearance37
        Me.txtSouhrnDPHStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtSouhrnDPHStorno.Location = New System.Drawing.Point(27, 25)
        Me.txtSouhrnDPHStorno.Multiline = True
        Me.txtSouhrnDPHStorno.Name = "txtSouhrnDPHStorno"
        Me.txtSouhrnDPHStorno.ReadOnly = True
        Me.txtSouhrnDPHStorno.Size = New System.Drawing.Size(305, 305)
        Me.txtSouhrnDPHStorno.TabIndex = 1
        '
        'UltraTabPageControl49
        '
        Me.UltraTabPageControl49.Controls.Add(Me.txtDisplayStorno)
        Me.UltraTabPageControl49.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl49.Name = "UltraTabPageControl49"
        Me.UltraTabPageControl49.Size = New System.Drawing.Size(359, 356)
        '
        'txtDisplayStorno
        '
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDisplayStorno.Appearance = Appearance3
        Me.txtDisplayStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDisplayStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtDisplayStorno.Location = New System.Drawing.Point(27, 27)
        Me.txtDisplayStorno.Multiline = True
        Me.txtDisplayStorno.Name = "txtDisplayStorno"
        Me.txtDisplayStorno.ReadOnly = True
        Me.txtDisplayStorno.Size = New System.Drawing.Size(305, 303)
        Me.txtDisplayStorno.TabIndex = 2
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.txtZakladniInfoVklad)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(359, 356)
        '
        'txtZakladniInfoVklad
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoVklad.Appearance = Appearance11
        Me.txtZakladniInfoVklad.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoVklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoVklad.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoVklad.Multiline = True
        Me.txtZakladniInfoVklad.Name = "txtZakladniInfoVklad"
        Me.txtZakladniInfoVklad.ReadOnly = True
        Me.txtZakladniInfoVklad.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoVklad.TabIndex = 0
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.txtGrafikaVklad)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(359, 356)
        '
        'txtGrafikaVklad
        '
        Appearance91.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaVklad.Appearance = Appearance91
        Me.txtGrafikaVklad.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaVklad.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafikaVklad.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafikaVklad.Multiline = True
        Me.txtGrafikaVklad.Name = "txtGrafikaVklad"
        Me.txtGrafikaVklad.ReadOnly = True
        Me.txtGrafikaVklad.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafikaVklad.TabIndex = 2
        '
        'UltraTabPageControl53
        '
        Me.UltraTabPageControl53.Controls.Add(Me.txtZakladniInfoVyber)
        Me.UltraTabPageControl53.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl53.Name = "UltraTabPageControl53"
        Me.UltraTabPageControl53.Size = New System.Drawing.Size(359, 356)
        '
        'txtZakladniInfoVyber
        '
        Appearance92.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoVyber.Appearance = Appearance92
        Me.txtZakladniInfoVyber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoVyber.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoVyber.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoVyber.Multiline = True
        Me.txtZakladniInfoVyber.Name = "txtZakladniInfoVyber"
        Me.txtZakladniInfoVyber.ReadOnly = True
        Me.txtZakladniInfoVyber.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoVyber.TabIndex = 0
        '
        'UltraTabPageControl54
        '
        Me.UltraTabPageControl54.Controls.Add(Me.txtGrafikaVyber)
        Me.UltraTabPageControl54.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl54.Name = "UltraTabPageControl54"
        Me.UltraTabPageControl54.Size = New System.Drawing.Size(359, 356)
        '
        'txtGrafikaVyber
        '
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaVyber.Appearance = Appearance2
        Me.txtGrafikaVyber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaVyber.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafikaVyber.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafikaVyber.Multiline = True
        Me.txtGrafikaVyber.Name = "txtGrafikaVyber"
        Me.txtGrafikaVyber.ReadOnly = True
        Me.txtGrafikaVyber.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafikaVyber.TabIndex = 2
        '
        'UltraTabPageControl58
        '
        Me.UltraTabPageControl58.Controls.Add(Me.txtZakladniInfoUhrada)
        Me.UltraTabPageControl58.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl58.Name = "UltraTabPageControl58"
        Me.UltraTabPageControl58.Size = New System.Drawing.Size(359, 356)
        '
        'txtZakladniInfoUhrada
        '
        Appearance52.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoUhrada.Appearance = Appearance52
        Me.txtZakladniInfoUhrada.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoUhrada.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoUhrada.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoUhrada.Multiline = True
        Me.txtZakladniInfoUhrada.Name = "txtZakladniInfoUhrada"
        Me.txtZakladniInfoUhrada.ReadOnly = True
        Me.txtZakladniInfoUhrada.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoUhrada.TabIndex = 0
        '
        'UltraTabPageControl56
        '
        Me.UltraTabPageControl56.Controls.Add(Me.txtAdresyUhrada)
        Me.UltraTabPageControl56.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl56.Name = "UltraTabPageControl56"
        Me.UltraTabPageControl56.Size = New System.Drawing.Size(359, 356)
        '
        'txtAdresyUhrada
        '
        Appearance82.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyUhrada.Appearance = Appearance82
        Me.txtAdresyUhrada.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyUhrada.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresyUhrada.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresyUhrada.Multiline = True
        Me.txtAdresyUhrada.Name = "txtAdresyUhrada"
        Me.txtAdresyUhrada.ReadOnly = True
        Me.txtAdresyUhrada.Size = New System.Drawing.Size(305, 295)
        Me.txtAdresyUhrada.TabIndex = 1
        '
        'UltraTabPageControl59
        '
        Me.UltraTabPageControl59.Controls.Add(Me.txtGrafikaUhrada)
        Me.UltraTabPageControl59.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl59.Name = "UltraTabPageControl59"
        Me.UltraTabPageControl59.Size = New System.Drawing.Size(359, 356)
        '
        'txtGrafikaUhrada
        '
        Appearance38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaUhrada.Appearance = Appearance38
        Me.txtGrafikaUhrada.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaUhrada.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafikaUhrada.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafikaUhrada.Multiline = True
        Me.txtGrafikaUhrada.Name = "txtGrafikaUhrada"
        Me.txtGrafikaUhrada.ReadOnly = True
        Me.txtGrafikaUhrada.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafikaUhrada.TabIndex = 2
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.set_Ctecka_Fill_Panel)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1117, 738)
        '
        'set_Ctecka_Fill_Panel
        '
        Me.set_Ctecka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel79)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel77)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel73)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtFiskalName)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel72)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel70)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.copySettings)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel69)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.lblComputerName)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel68)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel76)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel67)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel66)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel16)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel15)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.cboPL10Mena)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel9)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.cboPL9Mena)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel10)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.cboPL8Mena)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel11)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.cboPL7Mena)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel14)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.cboPL6Mena)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPlatebniKarta)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtPL10Popis)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowStravenky)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtPL9Popis)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowSeky)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtPL8Popis)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPL6)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtPL7Popis)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPL7)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.txtPL6Popis)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPL8)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPL10)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.chkShowPL9)
        Me.set_Ctecka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Ctecka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Ctecka_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Ctecka_Fill_Panel.Name = "set_Ctecka_Fill_Panel"
        Me.set_Ctecka_Fill_Panel.Size = New System.Drawing.Size(1117, 738)
        Me.set_Ctecka_Fill_Panel.TabIndex = 1
        '
        'UltraLabel79
        '
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.FontData.Name = "Arial"
        Me.UltraLabel79.Appearance = Appearance44
        Me.UltraLabel79.Location = New System.Drawing.Point(15, 125)
        Me.UltraLabel79.Name = "UltraLabel79"
        Me.UltraLabel79.Size = New System.Drawing.Size(100, 20)
        Me.UltraLabel79.TabIndex = 122
        Me.UltraLabel79.Text = "Typy platidel :"
        '
        'UltraLabel77
        '
        Me.UltraLabel77.AutoSize = True
        Me.UltraLabel77.Location = New System.Drawing.Point(519, 357)
        Me.UltraLabel77.Name = "UltraLabel77"
        Me.UltraLabel77.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel77.TabIndex = 71
        Me.UltraLabel77.Text = "Měna :"
        '
        'UltraLabel73
        '
        Me.UltraLabel73.AutoSize = True
        Me.UltraLabel73.Location = New System.Drawing.Point(519, 323)
        Me.UltraLabel73.Name = "UltraLabel73"
        Me.UltraLabel73.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel73.TabIndex = 70
        Me.UltraLabel73.Text = "Měna :"
        '
        'txtFiskalName
        '
        Me.txtFiskalName.Location = New System.Drawing.Point(268, 48)
        Me.txtFiskalName.Name = "txtFiskalName"
        Me.txtFiskalName.Size = New System.Drawing.Size(351, 21)
        Me.txtFiskalName.TabIndex = 121
        '
        'UltraLabel72
        '
        Me.UltraLabel72.AutoSize = True
        Me.UltraLabel72.Location = New System.Drawing.Point(519, 295)
        Me.UltraLabel72.Name = "UltraLabel72"
        Me.UltraLabel72.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel72.TabIndex = 69
        Me.UltraLabel72.Text = "Měna :"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 50)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(247, 22)
        Me.UltraLabel3.TabIndex = 114
        Me.UltraLabel3.Text = "Název PC ke kterému je připojen fiskální modul :"
        '
        'UltraLabel70
        '
        Me.UltraLabel70.AutoSize = True
        Me.UltraLabel70.Location = New System.Drawing.Point(519, 267)
        Me.UltraLabel70.Name = "UltraLabel70"
        Me.UltraLabel70.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel70.TabIndex = 68
        Me.UltraLabel70.Text = "Měna :"
        '
        'copySettings
        '
        Me.copySettings.Location = New System.Drawing.Point(13, 83)
        Me.copySettings.Name = "copySettings"
        Me.copySettings.Size = New System.Drawing.Size(330, 23)
        Me.copySettings.TabIndex = 113
        Me.copySettings.Text = "Kopírovat nastavení včetně návrhů pro jinou pracovní stanici "
        '
        'UltraLabel69
        '
        Me.UltraLabel69.AutoSize = True
        Me.UltraLabel69.Location = New System.Drawing.Point(519, 235)
        Me.UltraLabel69.Name = "UltraLabel69"
        Me.UltraLabel69.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel69.TabIndex = 67
        Me.UltraLabel69.Text = "Měna :"
        '
        'lblComputerName
        '
        Me.lblComputerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblComputerName.Location = New System.Drawing.Point(106, 12)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(912, 23)
        Me.lblComputerName.TabIndex = 112
        Me.lblComputerName.Text = "pc01.example ( lokální PC )"
        '
        'UltraLabel68
        '
        Me.UltraLabel68.AutoSize = True
        Me.UltraLabel68.Location = New System.Drawing.Point(268, 357)
        Me.UltraLabel68.Name = "UltraLabel68"
        Me.UltraLabel68.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel68.TabIndex = 66
        Me.UltraLabel68.Text = "Popis :"
        '
        'UltraLabel76
        '
        Me.UltraLabel76.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel76.Name = "UltraLabel76"
        Me.UltraLabel76.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel76.TabIndex = 111
        Me.UltraLabel76.Text = "Název Stanice :"
        '
        'UltraLabel67
        '
        Me.UltraLabel67.AutoSize = True
        Me.UltraLabel67.Location = New System.Drawing.Point(268, 327)
        Me.UltraLabel67.Name = "UltraLabel67"
        Me.UltraLabel67.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel67.TabIndex = 65
        Me.UltraLabel67.Text = "Popis :"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(15, 151)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel4.TabIndex = 36
        Me.UltraLabel4.Text = "Platební karta :"
        '
        'UltraLabel66
        '
        Me.UltraLabel66.AutoSize = True
        Me.UltraLabel66.Location = New System.Drawing.Point(268, 295)
        Me.UltraLabel66.Name = "UltraLabel66"
        Me.UltraLabel66.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel66.TabIndex = 64
        Me.UltraLabel66.Text = "Popis :"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(15, 177)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel6.TabIndex = 37
        Me.UltraLabel6.Text = "Stravenky :"
        '
        'UltraLabel16
        '
        Me.UltraLabel16.AutoSize = True
        Me.UltraLabel16.Location = New System.Drawing.Point(268, 264)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel16.TabIndex = 63
        Me.UltraLabel16.Text = "Popis :"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Location = New System.Drawing.Point(15, 203)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(100, 23)
        Me.UltraLabel7.TabIndex = 38
        Me.UltraLabel7.Text = "Šeky :"
        '
        'UltraLabel15
        '
        Me.UltraLabel15.AutoSize = True
        Me.UltraLabel15.Location = New System.Drawing.Point(268, 234)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel15.TabIndex = 62
        Me.UltraLabel15.Text = "Popis :"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Location = New System.Drawing.Point(15, 235)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(127, 23)
        Me.UltraLabel8.TabIndex = 39
        Me.UltraLabel8.Text = "Uživatelské platidlo č.6 :"
        '
        'cboPL10Mena
        '
        Me.cboPL10Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPL10Mena.Location = New System.Drawing.Point(563, 353)
        Me.cboPL10Mena.Name = "cboPL10Mena"
        Me.cboPL10Mena.Size = New System.Drawing.Size(55, 21)
        Me.cboPL10Mena.TabIndex = 61
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Location = New System.Drawing.Point(15, 264)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(127, 23)
        Me.UltraLabel9.TabIndex = 40
        Me.UltraLabel9.Text = "Uživatelské platidlo č.7 :"
        '
        'cboPL9Mena
        '
        Me.cboPL9Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPL9Mena.Location = New System.Drawing.Point(563, 321)
        Me.cboPL9Mena.Name = "cboPL9Mena"
        Me.cboPL9Mena.Size = New System.Drawing.Size(55, 21)
        Me.cboPL9Mena.TabIndex = 60
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Location = New System.Drawing.Point(15, 293)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(127, 23)
        Me.UltraLabel10.TabIndex = 41
        Me.UltraLabel10.Text = "Uživatelské platidlo č.8 :"
        '
        'cboPL8Mena
        '
        Me.cboPL8Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPL8Mena.Location = New System.Drawing.Point(563, 292)
        Me.cboPL8Mena.Name = "cboPL8Mena"
        Me.cboPL8Mena.Size = New System.Drawing.Size(55, 21)
        Me.cboPL8Mena.TabIndex = 59
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Location = New System.Drawing.Point(15, 323)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(127, 23)
        Me.UltraLabel11.TabIndex = 42
        Me.UltraLabel11.Text = "Uživatelské platidlo č.9 :"
        '
        'cboPL7Mena
        '
        Me.cboPL7Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPL7Mena.Location = New System.Drawing.Point(563, 263)
        Me.cboPL7Mena.Name = "cboPL7Mena"
        Me.cboPL7Mena.Size = New System.Drawing.Size(55, 21)
        Me.cboPL7Mena.TabIndex = 58
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Location = New System.Drawing.Point(15, 354)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(140, 23)
        Me.UltraLabel14.TabIndex = 43
        Me.UltraLabel14.Text = "Uživatelské platidlo č.10 :"
        '
        'cboPL6Mena
        '
        Me.cboPL6Mena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboPL6Mena.Location = New System.Drawing.Point(563, 230)
        Me.cboPL6Mena.Name = "cboPL6Mena"
        Me.cboPL6Mena.Size = New System.Drawing.Size(55, 21)
        Me.cboPL6Mena.TabIndex = 57
        '
        'chkShowPlatebniKarta
        '
        Me.chkShowPlatebniKarta.AutoSize = True
        Me.chkShowPlatebniKarta.Location = New System.Drawing.Point(167, 150)
        Me.chkShowPlatebniKarta.Name = "chkShowPlatebniKarta"
        Me.chkShowPlatebniKarta.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPlatebniKarta.TabIndex = 44
        Me.chkShowPlatebniKarta.Text = "Zobrazovat "
        '
        'txtPL10Popis
        '
        Me.txtPL10Popis.Location = New System.Drawing.Point(322, 356)
        Me.txtPL10Popis.MaxLength = 15
        Me.txtPL10Popis.Name = "txtPL10Popis"
        Me.txtPL10Popis.Size = New System.Drawing.Size(180, 21)
        Me.txtPL10Popis.TabIndex = 56
        '
        'chkShowStravenky
        '
        Me.chkShowStravenky.AutoSize = True
        Me.chkShowStravenky.Location = New System.Drawing.Point(167, 176)
        Me.chkShowStravenky.Name = "chkShowStravenky"
        Me.chkShowStravenky.Size = New System.Drawing.Size(78, 17)
        Me.chkShowStravenky.TabIndex = 45
        Me.chkShowStravenky.Text = "Zobrazovat "
        '
        'txtPL9Popis
        '
        Me.txtPL9Popis.Location = New System.Drawing.Point(322, 323)
        Me.txtPL9Popis.MaxLength = 15
        Me.txtPL9Popis.Name = "txtPL9Popis"
        Me.txtPL9Popis.Size = New System.Drawing.Size(180, 21)
        Me.txtPL9Popis.TabIndex = 55
        '
        'chkShowSeky
        '
        Me.chkShowSeky.AutoSize = True
        Me.chkShowSeky.Location = New System.Drawing.Point(167, 202)
        Me.chkShowSeky.Name = "chkShowSeky"
        Me.chkShowSeky.Size = New System.Drawing.Size(78, 17)
        Me.chkShowSeky.TabIndex = 46
        Me.chkShowSeky.Text = "Zobrazovat "
        '
        'txtPL8Popis
        '
        Me.txtPL8Popis.Location = New System.Drawing.Point(322, 292)
        Me.txtPL8Popis.MaxLength = 15
        Me.txtPL8Popis.Name = "txtPL8Popis"
        Me.txtPL8Popis.Size = New System.Drawing.Size(180, 21)
        Me.txtPL8Popis.TabIndex = 54
        '
        'chkShowPL6
        '
        Me.chkShowPL6.AutoSize = True
        Me.chkShowPL6.Location = New System.Drawing.Point(167, 234)
        Me.chkShowPL6.Name = "chkShowPL6"
        Me.chkShowPL6.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPL6.TabIndex = 47
        Me.chkShowPL6.Text = "Zobrazovat "
        '
        'txtPL7Popis
        '
        Me.txtPL7Popis.Location = New System.Drawing.Point(322, 263)
        Me.txtPL7Popis.MaxLength = 15
        Me.txtPL7Popis.Name = "txtPL7Popis"
        Me.txtPL7Popis.Size = New System.Drawing.Size(180, 21)
        Me.txtPL7Popis.TabIndex = 53
        '
        'chkShowPL7
        '
        Me.chkShowPL7.AutoSize = True
        Me.chkShowPL7.Location = New System.Drawing.Point(167, 263)
        Me.chkShowPL7.Name = "chkShowPL7"
        Me.chkShowPL7.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPL7.TabIndex = 48
        Me.chkShowPL7.Text = "Zobrazovat "
        '
        'txtPL6Popis
        '
        Me.txtPL6Popis.Location = New System.Drawing.Point(322, 230)
        Me.txtPL6Popis.MaxLength = 15
        Me.txtPL6Popis.Name = "txtPL6Popis"
        Me.txtPL6Popis.Size = New System.Drawing.Size(180, 21)
        Me.txtPL6Popis.TabIndex = 52
        '
        'chkShowPL8
        '
        Me.chkShowPL8.AutoSize = True
        Me.chkShowPL8.Location = New System.Drawing.Point(167, 292)
        Me.chkShowPL8.Name = "chkShowPL8"
        Me.chkShowPL8.Size = New System.Drawing.Size(78, 17)
        Me.chkShowPL8.TabIndex = 49
        Me.chkShowPL8.Text = "Zobrazovat "
        '
        'chkShowPL10
        '
        Me.chkShowPL10.AutoSize = True
    End Sub

End Class
End Namespace
