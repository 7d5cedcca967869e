Namespace Setting.Forms
Partial Class SetDorvonia
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.chkUseImport = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmIDKontakt = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnSelectPartner = New Infragistics.Win.Misc.UltraButton()
        Me.txtFTPServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFTPLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFTPHeslo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtFTPJmenoSouboruProImport = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.btnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.btnUlozit = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblKarta = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btnVyberSoubor = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFileJmenoSouboruProImport = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkDownloadFromPath = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDownloadFromFTP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.chkUseImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmIDKontakt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPHeslo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPJmenoSouboruProImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtFileJmenoSouboruProImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDownloadFromPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDownloadFromFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUseImport
        '
        Me.chkUseImport.Location = New System.Drawing.Point(13, 13)
        Me.chkUseImport.Name = "chkUseImport"
        Me.chkUseImport.Size = New System.Drawing.Size(335, 20)
        Me.chkUseImport.TabIndex = 0
        Me.chkUseImport.Tag = "<LS:4178#>"
        Me.chkUseImport.Text = "Používat import stavu skladu firmy Dorvonia Trading s.r.o."
        '
        'nmIDKontakt
        '
        Me.nmIDKontakt.Location = New System.Drawing.Point(188, 46)
        Me.nmIDKontakt.Name = "nmIDKontakt"
        Me.nmIDKontakt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmIDKontakt.Size = New System.Drawing.Size(100, 21)
        Me.nmIDKontakt.TabIndex = 1
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(131, 49)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(51, 14)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Tag = "<LS:1802#>"
        Me.UltraLabel1.Text = "ID Karty :"
        '
        'btnSelectPartner
        '
        Appearance6.Image = Global.Core.My.Resources.Resources.Find_16
        Me.btnSelectPartner.Appearance = Appearance6
        Me.btnSelectPartner.Location = New System.Drawing.Point(294, 44)
        Me.btnSelectPartner.Name = "btnSelectPartner"
        Me.btnSelectPartner.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectPartner.TabIndex = 3
        Me.btnSelectPartner.Tag = "<LS:1803#>"
        Me.btnSelectPartner.Text = "Vyber"
        '
        'txtFTPServer
        '
        Me.txtFTPServer.Location = New System.Drawing.Point(175, 49)
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.Size = New System.Drawing.Size(181, 21)
        Me.txtFTPServer.TabIndex = 4
        Me.txtFTPServer.Text = "192.168.1.1"
        '
        'txtFTPLogin
        '
        Me.txtFTPLogin.Location = New System.Drawing.Point(175, 76)
        Me.txtFTPLogin.Name = "txtFTPLogin"
        Me.txtFTPLogin.Size = New System.Drawing.Size(181, 21)
        Me.txtFTPLogin.TabIndex = 5
        '
        'txtFTPHeslo
        '
        Me.txtFTPHeslo.Location = New System.Drawing.Point(175, 103)
        Me.txtFTPHeslo.Name = "txtFTPHeslo"
        Me.txtFTPHeslo.Size = New System.Drawing.Size(181, 21)
        Me.txtFTPHeslo.TabIndex = 6
        '
        'txtFTPJmenoSouboruProImport
        '
        Me.txtFTPJmenoSouboruProImport.Location = New System.Drawing.Point(175, 130)
        Me.txtFTPJmenoSouboruProImport.Name = "txtFTPJmenoSouboruProImport"
        Me.txtFTPJmenoSouboruProImport.Size = New System.Drawing.Size(181, 21)
        Me.txtFTPJmenoSouboruProImport.TabIndex = 7
        '
        'UltraLabel5
        '
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(101, 56)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(68, 14)
        Me.UltraLabel5.TabIndex = 11
        Me.UltraLabel5.Tag = "<LS:1807#>"
        Me.UltraLabel5.Text = "FTP Server :"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Location = New System.Drawing.Point(39, 80)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(130, 14)
        Me.UltraLabel6.TabIndex = 12
        Me.UltraLabel6.Tag = "<LS:1808#>"
        Me.UltraLabel6.Text = "FTP Přihlašovací jméno :"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.Location = New System.Drawing.Point(43, 110)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(126, 14)
        Me.UltraLabel7.TabIndex = 13
        Me.UltraLabel7.Tag = "<LS:1809#>"
        Me.UltraLabel7.Text = "FTP Přihlašovací heslo :"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(13, 134)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(156, 14)
        Me.UltraLabel8.TabIndex = 14
        Me.UltraLabel8.Tag = "<LS:1810#>"
        Me.UltraLabel8.Text = "Jméno stahovaného souboru :"
        '
        'btnStorno
        '
        Me.btnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = Global.Core.My.Resources.Resources.Delete
        Me.btnStorno.Appearance = Appearance1
        Me.btnStorno.Location = New System.Drawing.Point(475, 411)
        Me.btnStorno.Name = "btnStorno"
        Me.btnStorno.Size = New System.Drawing.Size(75, 23)
        Me.btnStorno.TabIndex = 15
        Me.btnStorno.Tag = "<LS:1815#>"
        Me.btnStorno.Text = "Storno"
        '
        'btnUlozit
        '
        Me.btnUlozit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = Global.Core.My.Resources.Resources.Save
        Me.btnUlozit.Appearance = Appearance2
        Me.btnUlozit.Location = New System.Drawing.Point(394, 411)
        Me.btnUlozit.Name = "btnUlozit"
        Me.btnUlozit.Size = New System.Drawing.Size(75, 23)
        Me.btnUlozit.TabIndex = 16
        Me.btnUlozit.Tag = "<LS:1814#>"
        Me.btnUlozit.Text = "Uložit"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(27, 84)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(155, 14)
        Me.UltraLabel2.TabIndex = 17
        Me.UltraLabel2.Tag = "<LS:1804#>"
        Me.UltraLabel2.Text = "Název karty dle zadaného ID :"
        '
        'lblKarta
        '
        Appearance4.FontData.BoldAsString = "True"
        Me.lblKarta.Appearance = Appearance4
        Me.lblKarta.AutoSize = True
        Me.lblKarta.Location = New System.Drawing.Point(188, 84)
        Me.lblKarta.Name = "lblKarta"
        Me.lblKarta.Size = New System.Drawing.Size(56, 14)
        Me.lblKarta.TabIndex = 18
        Me.lblKarta.Text = "DORVONIA"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.btnVyberSoubor)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.txtFileJmenoSouboruProImport)
        Me.UltraGroupBox1.Controls.Add(Me.chkDownloadFromPath)
        Me.UltraGroupBox1.Controls.Add(Me.chkDownloadFromFTP)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox1.Controls.Add(Me.txtFTPServer)
        Me.UltraGroupBox1.Controls.Add(Me.txtFTPLogin)
        Me.UltraGroupBox1.Controls.Add(Me.txtFTPHeslo)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox1.Controls.Add(Me.txtFTPJmenoSouboruProImport)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(13, 123)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(537, 271)
        Me.UltraGroupBox1.TabIndex = 19
        Me.UltraGroupBox1.Tag = "<LS:1805#>"
        Me.UltraGroupBox1.Text = "Data"
        '
        'btnVyberSoubor
        '
        Appearance5.Image = Global.Core.My.Resources.Resources.Find_16
        Me.btnVyberSoubor.Appearance = Appearance5
        Me.btnVyberSoubor.Location = New System.Drawing.Point(443, 223)
        Me.btnVyberSoubor.Name = "btnVyberSoubor"
        Me.btnVyberSoubor.Size = New System.Drawing.Size(75, 23)
        Me.btnVyberSoubor.TabIndex = 34
        Me.btnVyberSoubor.Tag = "<LS:1813#>"
        Me.btnVyberSoubor.Text = "Vyber"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(73, 227)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(96, 14)
        Me.UltraLabel3.TabIndex = 33
        Me.UltraLabel3.Tag = "<LS:1812#>"
        Me.UltraLabel3.Text = "Soubor k importu :"
        '
        'txtFileJmenoSouboruProImport
        '
        Me.txtFileJmenoSouboruProImport.Location = New System.Drawing.Point(175, 223)
        Me.txtFileJmenoSouboruProImport.Name = "txtFileJmenoSouboruProImport"
        Me.txtFileJmenoSouboruProImport.Size = New System.Drawing.Size(262, 21)
        Me.txtFileJmenoSouboruProImport.TabIndex = 32
        Me.txtFileJmenoSouboruProImport.Text = "192.168.1.1"
        '
        'chkDownloadFromPath
        '
        Me.chkDownloadFromPath.Location = New System.Drawing.Point(15, 188)
        Me.chkDownloadFromPath.Name = "chkDownloadFromPath"
        Me.chkDownloadFromPath.Size = New System.Drawing.Size(239, 20)
        Me.chkDownloadFromPath.TabIndex = 21
        Me.chkDownloadFromPath.Tag = "<LS:1811#>"
        Me.chkDownloadFromPath.Text = "Stahovat datový soubor z místního disku"
        '
        'chkDownloadFromFTP
        '
        Me.chkDownloadFromFTP.Location = New System.Drawing.Point(15, 19)
        Me.chkDownloadFromFTP.Name = "chkDownloadFromFTP"
        Me.chkDownloadFromFTP.Size = New System.Drawing.Size(214, 20)
        Me.chkDownloadFromFTP.TabIndex = 20
        Me.chkDownloadFromFTP.Tag = "<LS:1806#>"
        Me.chkDownloadFromFTP.Text = "Stahovat datový soubor přes FTP"
        '
        'SetDorvonia
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(562, 446)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.lblKarta)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.btnUlozit)
        Me.Controls.Add(Me.btnStorno)
        Me.Controls.Add(Me.btnSelectPartner)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.nmIDKontakt)
        Me.Controls.Add(Me.chkUseImport)
        Me.Name = "SetDorvonia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dodavatel Dorvonia Trading s.r.o."
        CType(Me.chkUseImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmIDKontakt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPHeslo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPJmenoSouboruProImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtFileJmenoSouboruProImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDownloadFromPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDownloadFromFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkUseImport As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmIDKontakt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSelectPartner As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtFTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFTPHeslo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtFTPJmenoSouboruProImport As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUlozit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblKarta As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkDownloadFromPath As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDownloadFromFTP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnVyberSoubor As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtFileJmenoSouboruProImport As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
End Namespace
