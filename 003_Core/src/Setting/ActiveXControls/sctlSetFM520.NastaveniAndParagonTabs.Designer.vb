Imports Infragistics.Win
Imports System.IO.Ports
Imports ADODB
Imports Recordset = ADODB.Recordset
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Shared


Namespace Setting.ActiveXControls
Partial Public Class sctlSetFM520
    Inherits System.Windows.Forms.UserControl

#Region "Metody Controlu"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(359, 356)
        Appearance1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafika.Appearance = Appearance1
        Me.txtGrafika.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafika.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafika.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafika.Multiline = True
        Me.txtGrafika.Name = "txtGrafika"
        Me.txtGrafika.ReadOnly = True
        Me.txtGrafika.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafika.TabIndex = 2
        Me.UltraTabPageControl9.Controls.Add(Me.txtZakladniInfoKopie)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(359, 356)
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoKopie.Appearance = Appearance14
        Me.txtZakladniInfoKopie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoKopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoKopie.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoKopie.Multiline = True
        Me.txtZakladniInfoKopie.Name = "txtZakladniInfoKopie"
        Me.txtZakladniInfoKopie.ReadOnly = True
        Me.txtZakladniInfoKopie.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoKopie.TabIndex = 0
        Me.UltraTabPageControl7.Controls.Add(Me.txtAdresyKopie)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(359, 356)
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyKopie.Appearance = Appearance15
        Me.txtAdresyKopie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyKopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresyKopie.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresyKopie.Multiline = True
        Me.txtAdresyKopie.Name = "txtAdresyKopie"
        Me.txtAdresyKopie.ReadOnly = True
        Me.txtAdresyKopie.Size = New System.Drawing.Size(305, 295)
        Me.txtAdresyKopie.TabIndex = 1
        Me.UltraTabPageControl8.Controls.Add(Me.txtSouhrnDPHKopie)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(359, 356)
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHKopie.Appearance = Appearance16
        Me.txtSouhrnDPHKopie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHKopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtSouhrnDPHKopie.Location = New System.Drawing.Point(27, 25)
        Me.txtSouhrnDPHKopie.Multiline = True
        Me.txtSouhrnDPHKopie.Name = "txtSouhrnDPHKopie"
        Me.txtSouhrnDPHKopie.ReadOnly = True
        Me.txtSouhrnDPHKopie.Size = New System.Drawing.Size(305, 305)
        Me.txtSouhrnDPHKopie.TabIndex = 1
        Me.UltraTabPageControl11.Controls.Add(Me.txtGrafikaKopie)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(359, 356)
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaKopie.Appearance = Appearance17
        Me.txtGrafikaKopie.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaKopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafikaKopie.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafikaKopie.Multiline = True
        Me.txtGrafikaKopie.Name = "txtGrafikaKopie"
        Me.txtGrafikaKopie.ReadOnly = True
        Me.txtGrafikaKopie.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafikaKopie.TabIndex = 2
        Me.UltraTabPageControl48.Controls.Add(Me.txtZakladniInfoStorno)
        Me.UltraTabPageControl48.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl48.Name = "UltraTabPageControl48"
        Me.UltraTabPageControl48.Size = New System.Drawing.Size(359, 356)
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoStorno.Appearance = Appearance11
        Me.txtZakladniInfoStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZakladniInfoStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtZakladniInfoStorno.Location = New System.Drawing.Point(21, 25)
        Me.txtZakladniInfoStorno.Multiline = True
        Me.txtZakladniInfoStorno.Name = "txtZakladniInfoStorno"
        Me.txtZakladniInfoStorno.ReadOnly = True
        Me.txtZakladniInfoStorno.Size = New System.Drawing.Size(305, 314)
        Me.txtZakladniInfoStorno.TabIndex = 0
        Me.UltraTabPageControl42.Controls.Add(Me.txtAdresyStorno)
        Me.UltraTabPageControl42.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl42.Name = "UltraTabPageControl42"
        Me.UltraTabPageControl42.Size = New System.Drawing.Size(359, 356)
        Appearance10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyStorno.Appearance = Appearance10
        Me.txtAdresyStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAdresyStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtAdresyStorno.Location = New System.Drawing.Point(27, 25)
        Me.txtAdresyStorno.Multiline = True
        Me.txtAdresyStorno.Name = "txtAdresyStorno"
        Me.txtAdresyStorno.ReadOnly = True
        Me.txtAdresyStorno.Size = New System.Drawing.Size(305, 295)
        Me.txtAdresyStorno.TabIndex = 1
        Me.UltraTabPageControl47.Controls.Add(Me.txtSouhrnDPHStorno)
        Me.UltraTabPageControl47.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl47.Name = "UltraTabPageControl47"
        Me.UltraTabPageControl47.Size = New System.Drawing.Size(359, 356)
        Appearance9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHStorno.Appearance = Appearance9
        Me.txtSouhrnDPHStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSouhrnDPHStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtSouhrnDPHStorno.Location = New System.Drawing.Point(27, 25)
        Me.txtSouhrnDPHStorno.Multiline = True
        Me.txtSouhrnDPHStorno.Name = "txtSouhrnDPHStorno"
        Me.txtSouhrnDPHStorno.ReadOnly = True
        Me.txtSouhrnDPHStorno.Size = New System.Drawing.Size(305, 305)
        Me.txtSouhrnDPHStorno.TabIndex = 1
        Me.UltraTabPageControl49.Controls.Add(Me.txtGrafikaStorno)
        Me.UltraTabPageControl49.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl49.Name = "UltraTabPageControl49"
        Me.UltraTabPageControl49.Size = New System.Drawing.Size(359, 356)
        Appearance18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaStorno.Appearance = Appearance18
        Me.txtGrafikaStorno.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtGrafikaStorno.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.txtGrafikaStorno.Location = New System.Drawing.Point(27, 27)
        Me.txtGrafikaStorno.Multiline = True
        Me.txtGrafikaStorno.Name = "txtGrafikaStorno"
        Me.txtGrafikaStorno.ReadOnly = True
        Me.txtGrafikaStorno.Size = New System.Drawing.Size(305, 303)
        Me.txtGrafikaStorno.TabIndex = 2
        Me.UltraTabPageControl1.Controls.Add(Me.set_Ctecka_Fill_Panel)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(1041, 699)
        Me.set_Ctecka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.copySettings)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.lblComputerName)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.UltraLabel76)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.set_Ctecka_Fill_Panel.Controls.Add(Me.groupBox2)
        Me.set_Ctecka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Ctecka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Ctecka_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Ctecka_Fill_Panel.Name = "set_Ctecka_Fill_Panel"
        Me.set_Ctecka_Fill_Panel.Size = New System.Drawing.Size(1041, 699)
        Me.set_Ctecka_Fill_Panel.TabIndex = 1
        Me.copySettings.Location = New System.Drawing.Point(250, 148)
        Me.copySettings.Name = "copySettings"
        Me.copySettings.Size = New System.Drawing.Size(330, 23)
        Me.copySettings.TabIndex = 113
        Me.copySettings.Text = "Kopírovat nastavení včetně návrhů pro jinou pracovní stanici "
        Me.lblComputerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblComputerName.Location = New System.Drawing.Point(106, 12)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(912, 23)
        Me.lblComputerName.TabIndex = 112
        Me.lblComputerName.Text = "stanice01.example ( lokální PC )"
        Me.UltraLabel76.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel76.Name = "UltraLabel76"
        Me.UltraLabel76.Size = New System.Drawing.Size(87, 23)
        Me.UltraLabel76.TabIndex = 111
        Me.UltraLabel76.Text = "Název Stanice :"
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.txtVolnytext)
        Me.GroupBox1.Location = New System.Drawing.Point(250, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 92)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Test komunikace"
        Me.btnPrint.Location = New System.Drawing.Point(240, 56)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 111
        Me.btnPrint.Text = "Tisk"
        Me.txtVolnytext.Location = New System.Drawing.Point(13, 26)
        Me.txtVolnytext.Name = "txtVolnytext"
        Me.txtVolnytext.Size = New System.Drawing.Size(302, 21)
        Me.txtVolnytext.TabIndex = 23
        Me.txtVolnytext.Text = "Testovací text"
        Me.groupBox2.Controls.Add(Me.nmTimeOut)
        Me.groupBox2.Controls.Add(Me.Label19)
        Me.groupBox2.Controls.Add(Me.Label6)
        Me.groupBox2.Controls.Add(Me.cboHandshake)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.cboData)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.cboStop)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Controls.Add(Me.label2)
        Me.groupBox2.Controls.Add(Me.cboParity)
        Me.groupBox2.Controls.Add(Me.Label1)
        Me.groupBox2.Controls.Add(Me.cboBaud)
        Me.groupBox2.Controls.Add(Me.cboPort)
        Me.groupBox2.Location = New System.Drawing.Point(8, 47)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(225, 303)
        Me.groupBox2.TabIndex = 12
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Nastavení portu"
        Me.nmTimeOut.Location = New System.Drawing.Point(128, 249)
        Me.nmTimeOut.MinValue = 0
        Me.nmTimeOut.Name = "nmTimeOut"
        Me.nmTimeOut.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmTimeOut.Size = New System.Drawing.Size(76, 21)
        Me.nmTimeOut.TabIndex = 23
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 249)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "TimeOut Interval (ms) :"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Řízení toku :"
        Me.cboHandshake.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboHandshake.Location = New System.Drawing.Point(128, 210)
        Me.cboHandshake.Name = "cboHandshake"
        Me.cboHandshake.Size = New System.Drawing.Size(76, 21)
        Me.cboHandshake.TabIndex = 20
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(6, 179)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(67, 13)
        Me.label5.TabIndex = 19
        Me.label5.Text = "Datové bity :"
        Me.cboData.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboData.Location = New System.Drawing.Point(128, 170)
        Me.cboData.Name = "cboData"
        Me.cboData.Size = New System.Drawing.Size(76, 21)
        Me.cboData.TabIndex = 14
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(7, 139)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(84, 13)
        Me.label4.TabIndex = 18
        Me.label4.Text = "Počet stop bitů :"
        Me.cboStop.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboStop.Location = New System.Drawing.Point(128, 130)
        Me.cboStop.Name = "cboStop"
        Me.cboStop.Size = New System.Drawing.Size(76, 21)
        Me.cboStop.TabIndex = 13
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(6, 98)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(40, 13)
        Me.label3.TabIndex = 17
        Me.label3.Text = "Parita :"
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(6, 58)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(88, 13)
        Me.label2.TabIndex = 16
        Me.label2.Text = "Bity za sekundu :"
        Me.cboParity.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboParity.Location = New System.Drawing.Point(128, 89)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(76, 21)
        Me.cboParity.TabIndex = 12
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Port :"
        Me.cboBaud.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboBaud.Location = New System.Drawing.Point(128, 54)
        Me.cboBaud.Name = "cboBaud"
        Me.cboBaud.Size = New System.Drawing.Size(76, 21)
        Me.cboBaud.TabIndex = 11
        Me.cboPort.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPort.Location = New System.Drawing.Point(128, 18)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(76, 21)
        Me.cboPort.TabIndex = 10
        Me.UltraTabPageControl2.Controls.Add(Me.txtCelkovySoucetPo)
        Me.UltraTabPageControl2.Controls.Add(Me.txtCelkovySoucetPred)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel8)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl2.Controls.Add(Me.GroupBox3)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Controls.Add(Me.richZahlavi)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.richZapati)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl2.Controls.Add(Me.RichSouhrnDPH)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl2.Controls.Add(Me.RichPolozky)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(1041, 699)
        Me.txtCelkovySoucetPo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPo.Location = New System.Drawing.Point(98, 490)
        Me.txtCelkovySoucetPo.Multiline = False
        Me.txtCelkovySoucetPo.Name = "txtCelkovySoucetPo"
        Me.txtCelkovySoucetPo.Size = New System.Drawing.Size(421, 18)
        Me.txtCelkovySoucetPo.TabIndex = 120
        Me.txtCelkovySoucetPo.Text = ""
        Me.txtCelkovySoucetPo.WordWrap = False
        Me.txtCelkovySoucetPred.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPred.Location = New System.Drawing.Point(98, 462)
        Me.txtCelkovySoucetPred.Multiline = False
        Me.txtCelkovySoucetPred.Name = "txtCelkovySoucetPred"
        Me.txtCelkovySoucetPred.Size = New System.Drawing.Size(421, 18)
        Me.txtCelkovySoucetPred.TabIndex = 119
        Me.txtCelkovySoucetPred.Text = ""
        Me.txtCelkovySoucetPred.WordWrap = False
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(47, 489)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel8.TabIndex = 118
        Me.UltraLabel8.Text = "text po :"
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(47, 464)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(55, 14)
        Me.UltraLabel7.TabIndex = 117
        Me.UltraLabel7.Text = "text před :"
        Me.GroupBox3.Controls.Add(Me.txtTretiRidiciZnak)
        Me.GroupBox3.Controls.Add(Me.txtDruhyRidiciZnak)
        Me.GroupBox3.Controls.Add(Me.txtPrvniRidiciZnak)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.nmPocetRidicichZnaku)
        Me.GroupBox3.Controls.Add(Me.Label89)
        Me.GroupBox3.Controls.Add(Me.nmPosunPocetRadku)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.nmImpulzOtevreniZasuvky)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.nmDelkaPolozky)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.nmZarovnavatCastky)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(566, 444)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 241)
        Me.GroupBox3.TabIndex = 115
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ostatní nastavení"
        Me.txtTretiRidiciZnak.Location = New System.Drawing.Point(192, 204)
        Me.txtTretiRidiciZnak.Name = "txtTretiRidiciZnak"
        Me.txtTretiRidiciZnak.Size = New System.Drawing.Size(65, 21)
        Me.txtTretiRidiciZnak.TabIndex = 42
        Me.txtDruhyRidiciZnak.Location = New System.Drawing.Point(192, 182)
        Me.txtDruhyRidiciZnak.Name = "txtDruhyRidiciZnak"
        Me.txtDruhyRidiciZnak.Size = New System.Drawing.Size(65, 21)
        Me.txtDruhyRidiciZnak.TabIndex = 41
        Me.txtPrvniRidiciZnak.Location = New System.Drawing.Point(192, 160)
        Me.txtPrvniRidiciZnak.Name = "txtPrvniRidiciZnak"
        Me.txtPrvniRidiciZnak.Size = New System.Drawing.Size(65, 21)
        Me.txtPrvniRidiciZnak.TabIndex = 40
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(7, 212)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(88, 13)
        Me.Label91.TabIndex = 39
        Me.Label91.Text = "Třetí řídící znak"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(7, 186)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(92, 13)
        Me.Label90.TabIndex = 37
        Me.Label90.Text = "Druhý řídící znak"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "První řídící znak"
        Me.nmPocetRidicichZnaku.Location = New System.Drawing.Point(192, 129)
        Dim C1 As Int32() = New Int32(3) {3, 0, 0, 0}
        Me.nmPocetRidicichZnaku.Maximum = New Decimal(C1)
        Me.nmPocetRidicichZnaku.Name = "nmPocetRidicichZnaku"
        Me.nmPocetRidicichZnaku.Size = New System.Drawing.Size(65, 20)
        Me.nmPocetRidicichZnaku.TabIndex = 34
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(7, 134)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(156, 13)
        Me.Label89.TabIndex = 33
        Me.Label89.Text = "Počet říd. znaků pro odstřinutí "
        Me.nmPosunPocetRadku.Location = New System.Drawing.Point(192, 103)
        Me.nmPosunPocetRadku.Name = "nmPosunPocetRadku"
        Me.nmPosunPocetRadku.Size = New System.Drawing.Size(65, 20)
        Me.nmPosunPocetRadku.TabIndex = 32
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Po tisku posunout o počet řádků :"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(263, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "ms"
        Me.nmImpulzOtevreniZasuvky.Location = New System.Drawing.Point(192, 77)
        Dim C As Int32() = New Int32(3) {255, 0, 0, 0}
        Me.nmImpulzOtevreniZasuvky.Maximum = New Decimal(C)
        Me.nmImpulzOtevreniZasuvky.Name = "nmImpulzOtevreniZasuvky"
        Me.nmImpulzOtevreniZasuvky.Size = New System.Drawing.Size(65, 20)
        Me.nmImpulzOtevreniZasuvky.TabIndex = 29
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(183, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Délka impulzu pro otevření zásuvky :"
        Me.nmDelkaPolozky.Location = New System.Drawing.Point(192, 49)
        Me.nmDelkaPolozky.Name = "nmDelkaPolozky"
        Me.nmDelkaPolozky.Size = New System.Drawing.Size(65, 20)
        Me.nmDelkaPolozky.TabIndex = 27
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Délka názvu položky :"
        Me.nmZarovnavatCastky.Location = New System.Drawing.Point(192, 20)
        Me.nmZarovnavatCastky.Name = "nmZarovnavatCastky"
        Me.nmZarovnavatCastky.Size = New System.Drawing.Size(65, 20)
        Me.nmZarovnavatCastky.TabIndex = 25
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(179, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Zarovnávat částky na počet znaků :"
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(108, 440)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(428, 14)
        Me.UltraLabel6.TabIndex = 113
        Me.UltraLabel6.Text = "uvádějte pouze text bez řídících znaků. Suma bude doplněna automaticky modulem."
        Me.UltraGroupBox1.Controls.Add(Me.UltraTabControl2)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(566, 23)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(369, 401)
        Me.UltraGroupBox1.TabIndex = 12
        Me.UltraGroupBox1.Text = "Legenda"
        Me.UltraGroupBox1.WrapText = False
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Location = New System.Drawing.Point(3, 16)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(363, 382)
        Me.UltraTabControl2.TabIndex = 0
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Základní informace"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Odběratel"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Souhrn DPH"
        UltraTab3.TabPage = Me.UltraTabPageControl10
        UltraTab3.Text = "Grafika"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab5, UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(359, 356)
        Me.richZahlavi.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZahlavi.Location = New System.Drawing.Point(8, 23)
        Me.richZahlavi.Name = "richZahlavi"
        Me.richZahlavi.Size = New System.Drawing.Size(511, 169)
        Me.richZahlavi.TabIndex = 11
        Me.richZahlavi.Text = ""
        Me.richZahlavi.WordWrap = False
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 3)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(50, 14)
        Me.UltraLabel1.TabIndex = 10
        Me.UltraLabel1.Text = "Záhlaví :"
        Me.richZapati.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.richZapati.Location = New System.Drawing.Point(8, 537)
        Me.richZapati.Name = "richZapati"
        Me.richZapati.Size = New System.Drawing.Size(511, 148)
        Me.richZapati.TabIndex = 9
        Me.richZapati.Text = ""
        Me.richZapati.WordWrap = False
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(8, 517)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(44, 14)
        Me.UltraLabel5.TabIndex = 8
        Me.UltraLabel5.Text = "Zápatí :"
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(8, 440)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel4.TabIndex = 6
        Me.UltraLabel4.Text = "Celkový součet :"
        Me.RichSouhrnDPH.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichSouhrnDPH.Location = New System.Drawing.Point(8, 328)
        Me.RichSouhrnDPH.Name = "RichSouhrnDPH"
        Me.RichSouhrnDPH.Size = New System.Drawing.Size(511, 96)
        Me.RichSouhrnDPH.TabIndex = 5
        Me.RichSouhrnDPH.Text = ""
        Me.RichSouhrnDPH.WordWrap = False
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 309)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(78, 14)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Souhrn DPH :"
        Me.RichPolozky.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RichPolozky.Location = New System.Drawing.Point(8, 235)
        Me.RichPolozky.Name = "RichPolozky"
        Me.RichPolozky.Size = New System.Drawing.Size(511, 59)
        Me.RichPolozky.TabIndex = 3
        Me.RichPolozky.Text = ""
        Me.RichPolozky.WordWrap = False
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 215)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Položky :"
        Me.UltraTabPageControl6.Controls.Add(Me.txtCelkovySoucetPoKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.txtCelkovySoucetPredKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.GroupBox4)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl6.Controls.Add(Me.richZahlaviKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl6.Controls.Add(Me.richZapatiKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel14)
        Me.UltraTabPageControl6.Controls.Add(Me.RichSouhrnDPHKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel15)
        Me.UltraTabPageControl6.Controls.Add(Me.RichPolozkyKopie)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel16)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(1041, 699)
        Me.txtCelkovySoucetPoKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPoKopie.Location = New System.Drawing.Point(98, 490)
        Me.txtCelkovySoucetPoKopie.Multiline = False
        Me.txtCelkovySoucetPoKopie.Name = "txtCelkovySoucetPoKopie"
        Me.txtCelkovySoucetPoKopie.Size = New System.Drawing.Size(421, 18)
        Me.txtCelkovySoucetPoKopie.TabIndex = 138
        Me.txtCelkovySoucetPoKopie.Text = ""
        Me.txtCelkovySoucetPoKopie.WordWrap = False
        Me.txtCelkovySoucetPredKopie.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCelkovySoucetPredKopie.Location = New System.Drawing.Point(98, 462)
        Me.txtCelkovySoucetPredKopie.Multiline = False
        Me.txtCelkovySoucetPredKopie.Name = "txtCelkovySoucetPredKopie"
    End Sub
#End Region

End Class
End Namespace
