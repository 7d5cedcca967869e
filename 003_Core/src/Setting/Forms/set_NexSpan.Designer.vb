Namespace Setting.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class set_NexSpan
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.nm_LicenceCount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCheckTime = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtUser = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtIPPort = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtIPAdress = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cboCSTAType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmPhoneNumberDigits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmExtensionDigits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCountryCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtInternationalPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtLocalPrefix = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.AX_PBXPobocky1 = New AX_PBXPobocky()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.set_NexSpan_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me._set_NexSpan_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._set_NexSpan_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_NexSpan_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.nm_LicenceCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIPAdress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCSTAType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.nmPhoneNumberDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmExtensionDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInternationalPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocalPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        Me.set_NexSpan_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnStorno)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnOK)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(600, 487)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.nm_LicenceCount)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel12)
        Me.UltraGroupBox2.Controls.Add(Me.txtCheckTime)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox2.Controls.Add(Me.txtPassword)
        Me.UltraGroupBox2.Controls.Add(Me.txtUser)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox2.Controls.Add(Me.txtIPPort)
        Me.UltraGroupBox2.Controls.Add(Me.txtIPAdress)
        Me.UltraGroupBox2.Controls.Add(Me.cboCSTAType)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(6, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(596, 236)
        Me.UltraGroupBox2.TabIndex = 137
        Me.UltraGroupBox2.Text = "Nastavení komunikačního protokolu"
        '
        'nm_LicenceCount
        '
        Me.nm_LicenceCount.Location = New System.Drawing.Point(218, 184)
        Me.nm_LicenceCount.MinValue = 1
        Me.nm_LicenceCount.Name = "nm_LicenceCount"
        Me.nm_LicenceCount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_LicenceCount.Size = New System.Drawing.Size(193, 21)
        Me.nm_LicenceCount.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_LicenceCount.TabIndex = 132
        '
        'UltraLabel12
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel12.Appearance = Appearance10
        Me.UltraLabel12.Location = New System.Drawing.Point(18, 188)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(191, 23)
        Me.UltraLabel12.TabIndex = 131
        Me.UltraLabel12.Text = "Počet licencí CSTA Serveru: "
        '
        'txtCheckTime
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.txtCheckTime.Appearance = Appearance12
        Me.txtCheckTime.Location = New System.Drawing.Point(218, 101)
        Me.txtCheckTime.Name = "txtCheckTime"
        Me.txtCheckTime.Size = New System.Drawing.Size(193, 21)
        Me.txtCheckTime.TabIndex = 130
        '
        'UltraLabel6
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Appearance = Appearance1
        Me.UltraLabel6.Location = New System.Drawing.Point(18, 101)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel6.TabIndex = 124
        Me.UltraLabel6.Text = "Časová kontrola  [ms] :"
        '
        'UltraLabel5
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Appearance = Appearance6
        Me.UltraLabel5.Location = New System.Drawing.Point(18, 159)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel5.TabIndex = 123
        Me.UltraLabel5.Text = "Heslo :"
        '
        'txtPassword
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.txtPassword.Appearance = Appearance2
        Me.txtPassword.Location = New System.Drawing.Point(218, 157)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(193, 21)
        Me.txtPassword.TabIndex = 122
        '
        'txtUser
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.txtUser.Appearance = Appearance3
        Me.txtUser.Location = New System.Drawing.Point(218, 128)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(193, 21)
        Me.txtUser.TabIndex = 121
        '
        'UltraLabel4
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.Location = New System.Drawing.Point(18, 130)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel4.TabIndex = 120
        Me.UltraLabel4.Text = "Přihlašovácí jméno :"
        '
        'txtIPPort
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.txtIPPort.Appearance = Appearance11
        Me.txtIPPort.Location = New System.Drawing.Point(218, 74)
        Me.txtIPPort.Name = "txtIPPort"
        Me.txtIPPort.Size = New System.Drawing.Size(193, 21)
        Me.txtIPPort.TabIndex = 119
        '
        'txtIPAdress
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.txtIPAdress.Appearance = Appearance7
        Me.txtIPAdress.Location = New System.Drawing.Point(218, 46)
        Me.txtIPAdress.Name = "txtIPAdress"
        Me.txtIPAdress.Size = New System.Drawing.Size(193, 21)
        Me.txtIPAdress.TabIndex = 118
        '
        'cboCSTAType
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.cboCSTAType.Appearance = Appearance8
        Me.cboCSTAType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboCSTAType.Location = New System.Drawing.Point(218, 18)
        Me.cboCSTAType.Name = "cboCSTAType"
        Me.cboCSTAType.Size = New System.Drawing.Size(193, 21)
        Me.cboCSTAType.TabIndex = 117
        '
        'UltraLabel3
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 77)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel3.TabIndex = 116
        Me.UltraLabel3.Text = "TCP/IP Port :"
        '
        'UltraLabel2
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.Location = New System.Drawing.Point(18, 51)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(191, 23)
        Me.UltraLabel2.TabIndex = 115
        Me.UltraLabel2.Text = "IP Adresa nebo DNS název ústředny"
        '
        'UltraLabel1
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance13
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 22)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(126, 23)
        Me.UltraLabel1.TabIndex = 114
        Me.UltraLabel1.Text = "Komunikační rozhraní :"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox1.Controls.Add(Me.nmPhoneNumberDigits)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox1.Controls.Add(Me.nmExtensionDigits)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox1.Controls.Add(Me.txtCountryCode)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox1.Controls.Add(Me.txtInternationalPrefix)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox1.Controls.Add(Me.txtLocalPrefix)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(6, 261)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(596, 188)
        Me.UltraGroupBox1.TabIndex = 136
        Me.UltraGroupBox1.Text = "Nastavení telefonních čísel"
        '
        'UltraLabel11
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel11.Appearance = Appearance14
        Me.UltraLabel11.Location = New System.Drawing.Point(16, 156)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel11.TabIndex = 129
        Me.UltraLabel11.Text = "Délka čísel státní sítě"
        '
        'nmPhoneNumberDigits
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.nmPhoneNumberDigits.Appearance = Appearance15
        Me.nmPhoneNumberDigits.Location = New System.Drawing.Point(218, 152)
        Me.nmPhoneNumberDigits.MinValue = 1
        Me.nmPhoneNumberDigits.Name = "nmPhoneNumberDigits"
        Me.nmPhoneNumberDigits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPhoneNumberDigits.Size = New System.Drawing.Size(193, 21)
        Me.nmPhoneNumberDigits.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmPhoneNumberDigits.TabIndex = 135
        '
        'UltraLabel10
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel10.Appearance = Appearance16
        Me.UltraLabel10.Location = New System.Drawing.Point(16, 94)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel10.TabIndex = 128
        Me.UltraLabel10.Text = "Mezinárodní kód země :"
        '
        'nmExtensionDigits
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.nmExtensionDigits.Appearance = Appearance17
        Me.nmExtensionDigits.Location = New System.Drawing.Point(218, 125)
        Me.nmExtensionDigits.MinValue = 1
        Me.nmExtensionDigits.Name = "nmExtensionDigits"
        Me.nmExtensionDigits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmExtensionDigits.Size = New System.Drawing.Size(193, 21)
        Me.nmExtensionDigits.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nmExtensionDigits.TabIndex = 134
        '
        'UltraLabel9
        '
        Appearance18.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel9.Appearance = Appearance18
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 63)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel9.TabIndex = 127
        Me.UltraLabel9.Text = "Mezinárodní prefix :"
        '
        'txtCountryCode
        '
        Appearance19.TextHAlignAsString = "Right"
        Me.txtCountryCode.Appearance = Appearance19
        Me.txtCountryCode.Location = New System.Drawing.Point(218, 86)
        Me.txtCountryCode.Name = "txtCountryCode"
        Me.txtCountryCode.Size = New System.Drawing.Size(193, 21)
        Me.txtCountryCode.TabIndex = 133
        '
        'UltraLabel8
        '
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel8.Appearance = Appearance20
        Me.UltraLabel8.Location = New System.Drawing.Point(16, 32)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel8.TabIndex = 126
        Me.UltraLabel8.Text = "Prefix státní sítě :"
        '
        'txtInternationalPrefix
        '
        Appearance21.TextHAlignAsString = "Right"
        Me.txtInternationalPrefix.Appearance = Appearance21
        Me.txtInternationalPrefix.Location = New System.Drawing.Point(218, 59)
        Me.txtInternationalPrefix.Name = "txtInternationalPrefix"
        Me.txtInternationalPrefix.Size = New System.Drawing.Size(193, 21)
        Me.txtInternationalPrefix.TabIndex = 132
        '
        'UltraLabel7
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Appearance = Appearance22
        Me.UltraLabel7.Location = New System.Drawing.Point(16, 125)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(126, 25)
        Me.UltraLabel7.TabIndex = 125
        Me.UltraLabel7.Text = "Počet cifer pobočky :"
        '
        'txtLocalPrefix
        '
        Appearance23.TextHAlignAsString = "Right"
        Me.txtLocalPrefix.Appearance = Appearance23
        Me.txtLocalPrefix.Location = New System.Drawing.Point(218, 32)
        Me.txtLocalPrefix.Name = "txtLocalPrefix"
        Me.txtLocalPrefix.Size = New System.Drawing.Size(193, 21)
        Me.txtLocalPrefix.TabIndex = 131
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(600, 487)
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
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(506, 444)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 113
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = My.Resources.Resources.OKBlue_16
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance24
        Me.BtnOK.Location = New System.Drawing.Point(406, 444)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 112
        Me.BtnOK.Text = "Uložit"
        '
        'set_NexSpan_Fill_Panel
        '
        Me.set_NexSpan_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.set_NexSpan_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.set_NexSpan_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_NexSpan_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_NexSpan_Fill_Panel.Location = New System.Drawing.Point(8, 31)
        Me.set_NexSpan_Fill_Panel.Name = "set_NexSpan_Fill_Panel"
        Me.set_NexSpan_Fill_Panel.Size = New System.Drawing.Size(604, 513)
        Me.set_NexSpan_Fill_Panel.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.BtnStorno, Me.BtnOK})
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(604, 513)
        Me.UltraTabControl1.TabIndex = 114
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Konfigurace CSTA"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Konfigurace poboček "
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.BtnStorno)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.BtnOK)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(600, 487)
        '
        '_set_NexSpan_Toolbars_Dock_Area_Left
        '
        Me._set_NexSpan_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_NexSpan_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_NexSpan_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._set_NexSpan_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_NexSpan_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 8
        Me._set_NexSpan_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._set_NexSpan_Toolbars_Dock_Area_Left.Name = "_set_NexSpan_Toolbars_Dock_Area_Left"
        Me._set_NexSpan_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(8, 513)
        Me._set_NexSpan_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.FormDisplayStyle = Infragistics.Win.UltraWinToolbars.FormDisplayStyle.Standard
        '
        '_set_NexSpan_Toolbars_Dock_Area_Right
        '
        Me._set_NexSpan_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_NexSpan_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_NexSpan_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._set_NexSpan_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_NexSpan_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 8
        Me._set_NexSpan_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(612, 31)
        Me._set_NexSpan_Toolbars_Dock_Area_Right.Name = "_set_NexSpan_Toolbars_Dock_Area_Right"
        Me._set_NexSpan_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(8, 513)
        Me._set_NexSpan_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_NexSpan_Toolbars_Dock_Area_Top
        '
        Me._set_NexSpan_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_NexSpan_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_NexSpan_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._set_NexSpan_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_NexSpan_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._set_NexSpan_Toolbars_Dock_Area_Top.Name = "_set_NexSpan_Toolbars_Dock_Area_Top"
        Me._set_NexSpan_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(620, 31)
        Me._set_NexSpan_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_set_NexSpan_Toolbars_Dock_Area_Bottom
        '
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 8
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 544)
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.Name = "_set_NexSpan_Toolbars_Dock_Area_Bottom"
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(620, 8)
        Me._set_NexSpan_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'set_NexSpan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 552)
        Me.Controls.Add(Me.set_NexSpan_Fill_Panel)
        Me.Controls.Add(Me._set_NexSpan_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._set_NexSpan_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._set_NexSpan_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._set_NexSpan_Toolbars_Dock_Area_Bottom)
        Me.Name = "set_NexSpan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Konfigurace telefonní ústředny NextSpan"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.nm_LicenceCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIPAdress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCSTAType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.nmPhoneNumberDigits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmExtensionDigits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountryCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInternationalPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocalPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.set_NexSpan_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents set_NexSpan_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _set_NexSpan_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_NexSpan_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_NexSpan_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _set_NexSpan_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboCSTAType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtIPAdress As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtUser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtIPPort As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmPhoneNumberDigits As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents nmExtensionDigits As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtCountryCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtInternationalPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtLocalPrefix As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtCheckTime As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents AX_PBXPobocky1 As AX_PBXPobocky
    Friend WithEvents nm_LicenceCount As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
End Class
End Namespace
