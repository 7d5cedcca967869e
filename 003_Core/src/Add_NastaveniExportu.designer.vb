<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_NastaveniExportu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtemailtext = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSubject = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkemail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtemail = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.test = New Infragistics.Win.Misc.UltraButton()
        Me.chcksafepass = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtftpuser = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtftppass = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtftpserver = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkftp = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Add_NastaveniExportu_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtWebServiceURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkUseWebService = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtemailtext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkemail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtemail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.chcksafepass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtftpuser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtftppass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtftpserver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkftp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl3.SuspendLayout()
        Me.Add_NastaveniExportu_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl5.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.txtWebServiceURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseWebService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtNazev)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(438, 37)
        '
        'Label7
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance1
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(4, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:1444#>"
        Me.Label7.Text = "Název exportu :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.TxtNazev.Location = New System.Drawing.Point(142, 6)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(286, 19)
        Me.TxtNazev.TabIndex = 275
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Label6)
        Me.UltraTabPageControl2.Controls.Add(Me.txtemailtext)
        Me.UltraTabPageControl2.Controls.Add(Me.Label3)
        Me.UltraTabPageControl2.Controls.Add(Me.txtSubject)
        Me.UltraTabPageControl2.Controls.Add(Me.chkemail)
        Me.UltraTabPageControl2.Controls.Add(Me.Label1)
        Me.UltraTabPageControl2.Controls.Add(Me.txtemail)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(438, 109)
        '
        'Label6
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance2
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 20)
        Me.Label6.TabIndex = 284
        Me.Label6.Tag = "<LS:1447#>"
        Me.Label6.Text = "Text zprávy :"
        '
        'txtemailtext
        '
        Me.txtemailtext.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtemailtext.Location = New System.Drawing.Point(144, 56)
        Me.txtemailtext.Name = "txtemailtext"
        Me.txtemailtext.Size = New System.Drawing.Size(286, 19)
        Me.txtemailtext.TabIndex = 283
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.TabIndex = 282
        Me.Label3.Tag = "<LS:1446#>"
        Me.Label3.Text = "Předmět zprávy :"
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtSubject.Location = New System.Drawing.Point(144, 32)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(286, 19)
        Me.txtSubject.TabIndex = 281
        '
        'chkemail
        '
        Me.chkemail.BackColor = System.Drawing.Color.Transparent
        Me.chkemail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkemail.Location = New System.Drawing.Point(136, 80)
        Me.chkemail.Name = "chkemail"
        Me.chkemail.Size = New System.Drawing.Size(286, 20)
        Me.chkemail.TabIndex = 280
        Me.chkemail.Tag = "<LS:1448#>"
        Me.chkemail.Text = "Povolit zasílání emailu"
        '
        'Label1
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance4
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 20)
        Me.Label1.TabIndex = 276
        Me.Label1.Tag = "<LS:1445#>"
        Me.Label1.Text = "Emailová adresa :"
        '
        'txtemail
        '
        Me.txtemail.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtemail.Location = New System.Drawing.Point(144, 6)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(286, 19)
        Me.txtemail.TabIndex = 275
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.test)
        Me.UltraTabPageControl3.Controls.Add(Me.chcksafepass)
        Me.UltraTabPageControl3.Controls.Add(Me.Label5)
        Me.UltraTabPageControl3.Controls.Add(Me.Label4)
        Me.UltraTabPageControl3.Controls.Add(Me.txtftpuser)
        Me.UltraTabPageControl3.Controls.Add(Me.txtftppass)
        Me.UltraTabPageControl3.Controls.Add(Me.Label2)
        Me.UltraTabPageControl3.Controls.Add(Me.txtftpserver)
        Me.UltraTabPageControl3.Controls.Add(Me.chkftp)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(438, 175)
        '
        'test
        '
        Me.test.Location = New System.Drawing.Point(320, 136)
        Me.test.Name = "test"
        Me.test.ShowOutline = False
        Me.test.Size = New System.Drawing.Size(112, 32)
        Me.test.TabIndex = 285
        Me.test.Tag = "<LS:1454#>"
        Me.test.Text = "Test FTP Komunikace"
        '
        'chcksafepass
        '
        Me.chcksafepass.BackColor = System.Drawing.Color.Transparent
        Me.chcksafepass.BackColorInternal = System.Drawing.Color.Transparent
        Me.chcksafepass.Location = New System.Drawing.Point(128, 104)
        Me.chcksafepass.Name = "chcksafepass"
        Me.chcksafepass.Size = New System.Drawing.Size(286, 20)
        Me.chcksafepass.TabIndex = 284
        Me.chcksafepass.Tag = "<LS:1453#>"
        Me.chcksafepass.Text = "Zobrazit skryté heslo"
        '
        'Label5
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance5
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(0, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 20)
        Me.Label5.TabIndex = 280
        Me.Label5.Tag = "<LS:1451#>"
        Me.Label5.Text = "Heslo :"
        '
        'Label4
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance6
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(0, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 20)
        Me.Label4.TabIndex = 279
        Me.Label4.Tag = "<LS:1450#>"
        Me.Label4.Text = "Uživatel :"
        '
        'txtftpuser
        '
        Me.txtftpuser.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtftpuser.Location = New System.Drawing.Point(144, 32)
        Me.txtftpuser.Name = "txtftpuser"
        Me.txtftpuser.Size = New System.Drawing.Size(286, 19)
        Me.txtftpuser.TabIndex = 278
        '
        'txtftppass
        '
        Me.txtftppass.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtftppass.Location = New System.Drawing.Point(144, 56)
        Me.txtftppass.Name = "txtftppass"
        Me.txtftppass.Size = New System.Drawing.Size(286, 19)
        Me.txtftppass.TabIndex = 277
        '
        'Label2
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance7
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(0, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 276
        Me.Label2.Tag = "<LS:1449#>"
        Me.Label2.Text = "FTP Server :"
        '
        'txtftpserver
        '
        Me.txtftpserver.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtftpserver.Location = New System.Drawing.Point(144, 6)
        Me.txtftpserver.Name = "txtftpserver"
        Me.txtftpserver.Size = New System.Drawing.Size(286, 19)
        Me.txtftpserver.TabIndex = 275
        '
        'chkftp
        '
        Me.chkftp.BackColor = System.Drawing.Color.Transparent
        Me.chkftp.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkftp.Location = New System.Drawing.Point(128, 80)
        Me.chkftp.Name = "chkftp"
        Me.chkftp.Size = New System.Drawing.Size(286, 20)
        Me.chkftp.TabIndex = 283
        Me.chkftp.Tag = "<LS:1452#>"
        Me.chkftp.Text = "Povolit zasílání pomoci FTP"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(372, 529)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:1456#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(290, 529)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:1455#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(6, 8)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(440, 58)
        Me.UltraTabControl1.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl1.TabIndex = 282
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:1441#>"
        UltraTab1.Text = "Základní informace"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl1.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(438, 37)
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Location = New System.Drawing.Point(6, 78)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl2.Size = New System.Drawing.Size(440, 130)
        Me.UltraTabControl2.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl2.TabIndex = 283
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "<LS:1442#>"
        UltraTab2.Text = "Zasílání emailem"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        Me.UltraTabControl2.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(438, 109)
        '
        'UltraTabControl3
        '
        Me.UltraTabControl3.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl3.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl3.Location = New System.Drawing.Point(6, 218)
        Me.UltraTabControl3.Name = "UltraTabControl3"
        Me.UltraTabControl3.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.UltraTabControl3.Size = New System.Drawing.Size(440, 196)
        Me.UltraTabControl3.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl3.TabIndex = 284
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Tag = "<LS:1443#>"
        UltraTab3.Text = "Zasílání pomoci FTP"
        Me.UltraTabControl3.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3})
        Me.UltraTabControl3.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(438, 175)
        '
        'Add_NastaveniExportu_Fill_Panel
        '
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.UltraTabControl5)
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.UltraTabControl3)
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.UltraTabControl2)
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.Add_NastaveniExportu_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.Add_NastaveniExportu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_NastaveniExportu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_NastaveniExportu_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_NastaveniExportu_Fill_Panel.Name = "Add_NastaveniExportu_Fill_Panel"
        Me.Add_NastaveniExportu_Fill_Panel.Size = New System.Drawing.Size(460, 563)
        Me.Add_NastaveniExportu_Fill_Panel.TabIndex = 0
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(438, 109)
        '
        'UltraTabControl4
        '
        Me.UltraTabControl4.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl4.Name = "UltraTabControl4"
        Me.UltraTabControl4.SharedControlsPage = Me.UltraTabSharedControlsPage4
        Me.UltraTabControl4.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl4.TabIndex = 0
        '
        'UltraTabControl5
        '
        Me.UltraTabControl5.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl5.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl5.Location = New System.Drawing.Point(7, 429)
        Me.UltraTabControl5.Name = "UltraTabControl5"
        Me.UltraTabControl5.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl5.Size = New System.Drawing.Size(440, 89)
        Me.UltraTabControl5.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl5.TabIndex = 285
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Jiný způsob zasílání"
        Me.UltraTabControl5.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab4})
        Me.UltraTabControl5.ViewStyle = CType(2, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(438, 68)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl4.Controls.Add(Me.txtWebServiceURL)
        Me.UltraTabPageControl4.Controls.Add(Me.chkUseWebService)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(438, 68)
        '
        'txtWebServiceURL
        '
        Me.txtWebServiceURL.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.txtWebServiceURL.Location = New System.Drawing.Point(143, 29)
        Me.txtWebServiceURL.Name = "txtWebServiceURL"
        Me.txtWebServiceURL.Size = New System.Drawing.Size(286, 19)
        Me.txtWebServiceURL.TabIndex = 283
        '
        'chkUseWebService
        '
        Me.chkUseWebService.BackColor = System.Drawing.Color.Transparent
        Me.chkUseWebService.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseWebService.Location = New System.Drawing.Point(127, 3)
        Me.chkUseWebService.Name = "chkUseWebService"
        Me.chkUseWebService.Size = New System.Drawing.Size(286, 20)
        Me.chkUseWebService.TabIndex = 280
        Me.chkUseWebService.Tag = ""
        Me.chkUseWebService.Text = "Povolit zásílání přes webservice"
        '
        'UltraLabel1
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(-1, 28)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(136, 20)
        Me.UltraLabel1.TabIndex = 285
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "WebService EndPoint :"
        '
        'Add_NastaveniExportu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(460, 563)
        Me.Controls.Add(Me.Add_NastaveniExportu_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_NastaveniExportu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export dopravních listů"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.txtemailtext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkemail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtemail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.chcksafepass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtftpuser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtftppass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtftpserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkftp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.UltraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl3.ResumeLayout(False)
        Me.Add_NastaveniExportu_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl5.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.txtWebServiceURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseWebService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtemail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabControl3 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtftpserver As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkemail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSubject As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtftppass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtftpuser As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkftp As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtemailtext As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chcksafepass As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents test As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Add_NastaveniExportu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabControl4 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabControl5 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebServiceURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkUseWebService As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
