Namespace Setting.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class set_3CX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.txtDBPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDBUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.txtDBTCPPort = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSLPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtSLUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSLTCPPort = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtConfPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtConfUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtConfTCPPOrt = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.AX_PBXPobocky1 = New AX_PBXPobocky
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox6 = New Infragistics.Win.Misc.UltraGroupBox
        Me.nmExtensionDigits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.txtInternationalPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLocalPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkDeniedLastQueueUserLogout = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.set_NexSpan_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.nmPhoneNumberDigits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.txtDBPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBTCPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtSLPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSLUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSLTCPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.txtConfPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfTCPPOrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox6.SuspendLayout()
        CType(Me.nmExtensionDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInternationalPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocalPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.chkDeniedLastQueueUserLogout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_NexSpan_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nmPhoneNumberDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(616, 482)
        '
        'UltraGroupBox4
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox4.Appearance = Appearance1
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox4.Controls.Add(Me.txtDBPassword)
        Me.UltraGroupBox4.Controls.Add(Me.txtDBUser)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox4.Controls.Add(Me.txtDBTCPPort)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(6, 300)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(591, 118)
        Me.UltraGroupBox4.TabIndex = 139
        Me.UltraGroupBox4.Text = "Nastavení komunikačního protokolu -  3CX Database"
        '
        'UltraLabel8
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance9
        Me.UltraLabel8.Location = New System.Drawing.Point(18, 86)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel8.TabIndex = 123
        Me.UltraLabel8.Text = "Heslo :"
        '
        'txtDBPassword
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.txtDBPassword.Appearance = Appearance2
        Me.txtDBPassword.Location = New System.Drawing.Point(205, 82)
        Me.txtDBPassword.Name = "txtDBPassword"
        Me.txtDBPassword.Size = New System.Drawing.Size(193, 21)
        Me.txtDBPassword.TabIndex = 122
        '
        'txtDBUser
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.txtDBUser.Appearance = Appearance10
        Me.txtDBUser.Location = New System.Drawing.Point(205, 55)
        Me.txtDBUser.Name = "txtDBUser"
        Me.txtDBUser.Size = New System.Drawing.Size(193, 21)
        Me.txtDBUser.TabIndex = 121
        '
        'UltraLabel9
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance3
        Me.UltraLabel9.Location = New System.Drawing.Point(18, 59)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel9.TabIndex = 120
        Me.UltraLabel9.Text = "Přihlašovácí jméno :"
        '
        'txtDBTCPPort
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.txtDBTCPPort.Appearance = Appearance6
        Me.txtDBTCPPort.Location = New System.Drawing.Point(205, 28)
        Me.txtDBTCPPort.Name = "txtDBTCPPort"
        Me.txtDBTCPPort.Size = New System.Drawing.Size(193, 21)
        Me.txtDBTCPPort.TabIndex = 119
        '
        'UltraLabel10
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance12
        Me.UltraLabel10.Location = New System.Drawing.Point(18, 33)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel10.TabIndex = 116
        Me.UltraLabel10.Text = "TCP/IP Port :"
        '
        'UltraGroupBox1
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Appearance = Appearance11
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.txtSLPassword)
        Me.UltraGroupBox1.Controls.Add(Me.txtSLUser)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.txtSLTCPPort)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(6, 156)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(591, 127)
        Me.UltraGroupBox1.TabIndex = 138
        Me.UltraGroupBox1.Text = "Nastavení komunikačního protokolu - 3CX SL Services"
        '
        'UltraLabel1
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 86)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel1.TabIndex = 123
        Me.UltraLabel1.Text = "Heslo :"
        '
        'txtSLPassword
        '
        Appearance26.TextHAlignAsString = "Right"
        Me.txtSLPassword.Appearance = Appearance26
        Me.txtSLPassword.Location = New System.Drawing.Point(205, 82)
        Me.txtSLPassword.Name = "txtSLPassword"
        Me.txtSLPassword.Size = New System.Drawing.Size(193, 21)
        Me.txtSLPassword.TabIndex = 122
        '
        'txtSLUser
        '
        Appearance25.TextHAlignAsString = "Right"
        Me.txtSLUser.Appearance = Appearance25
        Me.txtSLUser.Location = New System.Drawing.Point(205, 55)
        Me.txtSLUser.Name = "txtSLUser"
        Me.txtSLUser.Size = New System.Drawing.Size(193, 21)
        Me.txtSLUser.TabIndex = 121
        '
        'UltraLabel2
        '
        Appearance28.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance28
        Me.UltraLabel2.Location = New System.Drawing.Point(18, 59)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel2.TabIndex = 120
        Me.UltraLabel2.Text = "Přihlašovácí jméno :"
        '
        'txtSLTCPPort
        '
        Appearance29.TextHAlignAsString = "Right"
        Me.txtSLTCPPort.Appearance = Appearance29
        Me.txtSLTCPPort.Location = New System.Drawing.Point(205, 28)
        Me.txtSLTCPPort.Name = "txtSLTCPPort"
        Me.txtSLTCPPort.Size = New System.Drawing.Size(193, 21)
        Me.txtSLTCPPort.TabIndex = 119
        '
        'UltraLabel6
        '
        Appearance30.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance30
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 33)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel6.TabIndex = 116
        Me.UltraLabel6.Text = "TCP/IP Port :"
        '
        'UltraGroupBox2
        '
        Appearance31.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Appearance = Appearance31
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.txtConfPassword)
        Me.UltraGroupBox2.Controls.Add(Me.txtConfUser)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.txtConfTCPPOrt)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(6, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(591, 127)
        Me.UltraGroupBox2.TabIndex = 137
        Me.UltraGroupBox2.Text = "Nastavení komunikačního protokolu - 3CX Conf Services"
        '
        'UltraLabel5
        '
        Appearance17.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance17
        Me.UltraLabel5.Location = New System.Drawing.Point(18, 86)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel5.TabIndex = 123
        Me.UltraLabel5.Text = "Heslo :"
        '
        'txtConfPassword
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.txtConfPassword.Appearance = Appearance18
        Me.txtConfPassword.Location = New System.Drawing.Point(205, 82)
        Me.txtConfPassword.Name = "txtConfPassword"
        Me.txtConfPassword.Size = New System.Drawing.Size(193, 21)
        Me.txtConfPassword.TabIndex = 122
        '
        'txtConfUser
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.txtConfUser.Appearance = Appearance19
        Me.txtConfUser.Location = New System.Drawing.Point(205, 55)
        Me.txtConfUser.Name = "txtConfUser"
        Me.txtConfUser.Size = New System.Drawing.Size(193, 21)
        Me.txtConfUser.TabIndex = 121
        '
        'UltraLabel4
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance20
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 59)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel4.TabIndex = 120
        Me.UltraLabel4.Text = "Přihlašovácí jméno :"
        '
        'txtConfTCPPOrt
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.txtConfTCPPOrt.Appearance = Appearance13
        Me.txtConfTCPPOrt.Location = New System.Drawing.Point(205, 28)
        Me.txtConfTCPPOrt.Name = "txtConfTCPPOrt"
        Me.txtConfTCPPOrt.Size = New System.Drawing.Size(193, 21)
        Me.txtConfTCPPOrt.TabIndex = 119
        '
        'UltraLabel3
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance14
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 33)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel3.TabIndex = 116
        Me.UltraLabel3.Text = "TCP/IP Port :"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(616, 482)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.AX_PBXPobocky1)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(598, 446)
        Me.UltraGroupBox3.TabIndex = 115
        '
        'AX_PBXPobocky1
        '
        Me.AX_PBXPobocky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AX_PBXPobocky1.Location = New System.Drawing.Point(3, 0)
        Me.AX_PBXPobocky1.Name = "AX_PBXPobocky1"
        Me.AX_PBXPobocky1.Size = New System.Drawing.Size(592, 443)
        Me.AX_PBXPobocky1.TabIndex = 114
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox6)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox5)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(616, 482)
        '
        'UltraGroupBox6
        '
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox6.Appearance = Appearance34
        Me.UltraGroupBox6.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox6.Controls.Add(Me.nmExtensionDigits)
        Me.UltraGroupBox6.Controls.Add(Me.nmPhoneNumberDigits)
        Me.UltraGroupBox6.Controls.Add(Me.UltraLabel13)
        Me.UltraGroupBox6.Controls.Add(Me.UltraLabel14)
        Me.UltraGroupBox6.Controls.Add(Me.txtInternationalPrefix)
        Me.UltraGroupBox6.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox6.Controls.Add(Me.txtLocalPrefix)
        Me.UltraGroupBox6.Location = New System.Drawing.Point(6, 13)
        Me.UltraGroupBox6.Name = "UltraGroupBox6"
        Me.UltraGroupBox6.Size = New System.Drawing.Size(596, 159)
        Me.UltraGroupBox6.TabIndex = 137
        Me.UltraGroupBox6.Text = "Nastavení telefonních čísel"
        '
        'nmExtensionDigits
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.nmExtensionDigits.Appearance = Appearance7
        Me.nmExtensionDigits.Location = New System.Drawing.Point(218, 85)
        Me.nmExtensionDigits.MinValue = 1
        Me.nmExtensionDigits.Name = "nmExtensionDigits"
        Me.nmExtensionDigits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmExtensionDigits.Size = New System.Drawing.Size(193, 21)
        Me.nmExtensionDigits.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmExtensionDigits.TabIndex = 134
        '
        'UltraLabel13
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel13.Appearance = Appearance16
        Me.UltraLabel13.AutoSize = True
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 60)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(103, 14)
        Me.UltraLabel13.TabIndex = 127
        Me.UltraLabel13.Text = "Mezinárodní prefix :"
        '
        'UltraLabel14
        '
        Appearance21.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel14.Appearance = Appearance21
        Me.UltraLabel14.AutoSize = True
        Me.UltraLabel14.Location = New System.Drawing.Point(16, 32)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(90, 14)
        Me.UltraLabel14.TabIndex = 126
        Me.UltraLabel14.Text = "Prefix státní sítě :"
        '
        'txtInternationalPrefix
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.txtInternationalPrefix.Appearance = Appearance15
        Me.txtInternationalPrefix.Location = New System.Drawing.Point(218, 57)
        Me.txtInternationalPrefix.Name = "txtInternationalPrefix"
        Me.txtInternationalPrefix.Size = New System.Drawing.Size(193, 21)
        Me.txtInternationalPrefix.TabIndex = 132
        '
        'UltraLabel15
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel15.Appearance = Appearance22
        Me.UltraLabel15.AutoSize = True
        Me.UltraLabel15.Location = New System.Drawing.Point(16, 88)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(109, 14)
        Me.UltraLabel15.TabIndex = 125
        Me.UltraLabel15.Text = "Počet cifer pobočky :"
        '
        'txtLocalPrefix
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.txtLocalPrefix.Appearance = Appearance4
        Me.txtLocalPrefix.Location = New System.Drawing.Point(218, 29)
        Me.txtLocalPrefix.Name = "txtLocalPrefix"
        Me.txtLocalPrefix.Size = New System.Drawing.Size(193, 21)
        Me.txtLocalPrefix.TabIndex = 131
        '
        'UltraGroupBox5
        '
        Appearance27.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox5.Appearance = Appearance27
        Me.UltraGroupBox5.Controls.Add(Me.chkDeniedLastQueueUserLogout)
        Me.UltraGroupBox5.Location = New System.Drawing.Point(6, 178)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(591, 62)
        Me.UltraGroupBox5.TabIndex = 20
        Me.UltraGroupBox5.Tag = ""
        Me.UltraGroupBox5.Text = "Ostatní nastavení"
        '
        'chkDeniedLastQueueUserLogout
        '
        Me.chkDeniedLastQueueUserLogout.Location = New System.Drawing.Point(16, 24)
        Me.chkDeniedLastQueueUserLogout.Name = "chkDeniedLastQueueUserLogout"
        Me.chkDeniedLastQueueUserLogout.Size = New System.Drawing.Size(539, 20)
        Me.chkDeniedLastQueueUserLogout.TabIndex = 0
        Me.chkDeniedLastQueueUserLogout.Text = "Zakázat odhlášení ze skupiny poslednímu operátorovi ( Vždy zůstane přihlášen mini" & _
            "málně jeden člen)"
        '
        'set_NexSpan_Fill_Panel
        '
        Me.set_NexSpan_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_NexSpan_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.set_NexSpan_Fill_Panel.Controls.Add(Me.Panel2)
        Me.set_NexSpan_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_NexSpan_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_NexSpan_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_NexSpan_Fill_Panel.Name = "set_NexSpan_Fill_Panel"
        Me.set_NexSpan_Fill_Panel.Size = New System.Drawing.Size(620, 552)
        Me.set_NexSpan_Fill_Panel.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(620, 508)
        Me.UltraTabControl1.TabIndex = 114
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Konfigurace 3CX API"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Konfigurace poboček "
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Ostatní nastavení"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(616, 482)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel7)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 508)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 44)
        Me.Panel2.TabIndex = 362
        '
        'UltraLabel7
        '
        Appearance5.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel7.Appearance = Appearance5
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(620, 1)
        Me.UltraLabel7.TabIndex = 9
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(537, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 342
        Me.BtnStorno.Tag = "<LS:1868#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(459, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 25)
        Me.BtnOk.TabIndex = 341
        Me.BtnOk.Tag = "<LS:1867#>"
        Me.BtnOk.Text = "Uložit"
        '
        'UltraLabel11
        '
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Appearance = Appearance32
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Location = New System.Drawing.Point(16, 116)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(110, 14)
        Me.UltraLabel11.TabIndex = 139
        Me.UltraLabel11.Text = "Délka čísel státní sítě"
        '
        'nmPhoneNumberDigits
        '
        Appearance33.TextHAlignAsString = "Right"
        Me.nmPhoneNumberDigits.Appearance = Appearance33
        Me.nmPhoneNumberDigits.Location = New System.Drawing.Point(218, 113)
        Me.nmPhoneNumberDigits.MinValue = 1
        Me.nmPhoneNumberDigits.Name = "nmPhoneNumberDigits"
        Me.nmPhoneNumberDigits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPhoneNumberDigits.Size = New System.Drawing.Size(193, 21)
        Me.nmPhoneNumberDigits.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmPhoneNumberDigits.TabIndex = 141
        '
        'set_3CX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 552)
        Me.Controls.Add(Me.set_NexSpan_Fill_Panel)
        Me.Name = "set_3CX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Konfigurace telefonní ústředny 3CX IP PBX"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.txtDBPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBTCPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtSLPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSLUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSLTCPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.txtConfPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfTCPPOrt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox6.ResumeLayout(False)
        Me.UltraGroupBox6.PerformLayout()
        CType(Me.nmExtensionDigits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInternationalPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocalPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        CType(Me.chkDeniedLastQueueUserLogout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_NexSpan_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.nmPhoneNumberDigits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents set_NexSpan_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtConfPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtConfUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtConfTCPPOrt As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents AX_PBXPobocky1 As AX_PBXPobocky
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDBPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDBUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDBTCPPort As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSLPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSLUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSLTCPPort As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox6 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents nmExtensionDigits As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtInternationalPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLocalPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkDeniedLastQueueUserLogout As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPhoneNumberDigits As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
