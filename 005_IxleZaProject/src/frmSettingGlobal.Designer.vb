<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingGlobal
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnSendTestEmail = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSMTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.nmSMTPPort = New System.Windows.Forms.NumericUpDown
        Me.txtSMTPServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.chkUseSSL = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtSMTPLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtMailFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.frmNastaveni_Fill_Panel = New System.Windows.Forms.Panel
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtWebServiceURL = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.frmNastaveni_Fill_Panel.SuspendLayout()
        CType(Me.txtWebServiceURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.txtWebServiceURL)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(566, 254)
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.btnSendTestEmail)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel9)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel11)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel12)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSMTPPass)
        Me.UltraTabPageControl1.Controls.Add(Me.nmSMTPPort)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSMTPServer)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel10)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel13)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseSSL)
        Me.UltraTabPageControl1.Controls.Add(Me.txtSMTPLogin)
        Me.UltraTabPageControl1.Controls.Add(Me.txtMailFrom)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(566, 254)
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(346, 127)
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(168, 28)
        Me.btnSendTestEmail.TabIndex = 440
        Me.btnSendTestEmail.Text = "Odeslat zkušební email"
        '
        'UltraLabel9
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance7
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(16, 35)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel9.TabIndex = 430
        Me.UltraLabel9.Tag = "<LS:1509#>"
        Me.UltraLabel9.Text = "SMTP Server :"
        '
        'UltraLabel11
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance8
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(16, 77)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel11.TabIndex = 434
        Me.UltraLabel11.Tag = "<LS:1511#>"
        Me.UltraLabel11.Text = "Přihlašovací heslo :"
        '
        'UltraLabel12
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Right"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance9
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(427, 38)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel12.TabIndex = 435
        Me.UltraLabel12.Text = "Port :"
        '
        'txtSMTPPass
        '
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPPass.Appearance = Appearance10
        Me.txtSMTPPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPPass.Location = New System.Drawing.Point(200, 77)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPPass.TabIndex = 433
        '
        'nmSMTPPort
        '
        Me.nmSMTPPort.Location = New System.Drawing.Point(464, 35)
        Me.nmSMTPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nmSMTPPort.Name = "nmSMTPPort"
        Me.nmSMTPPort.Size = New System.Drawing.Size(50, 20)
        Me.nmSMTPPort.TabIndex = 436
        Me.nmSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtSMTPServer
        '
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPServer.Appearance = Appearance11
        Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPServer.Location = New System.Drawing.Point(200, 35)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
        Me.txtSMTPServer.TabIndex = 429
        '
        'UltraLabel10
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextHAlignAsString = "Right"
        Me.UltraLabel10.Appearance = Appearance12
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(16, 56)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel10.TabIndex = 432
        Me.UltraLabel10.Tag = "<LS:1510#>"
        Me.UltraLabel10.Text = "Uživatelské jméno :"
        '
        'UltraLabel13
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance13
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(16, 14)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel13.TabIndex = 439
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Emailová adresa odesílatele:"
        '
        'chkUseSSL
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.Appearance = Appearance1
        Me.chkUseSSL.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSSL.Location = New System.Drawing.Point(200, 101)
        Me.chkUseSSL.Name = "chkUseSSL"
        Me.chkUseSSL.Size = New System.Drawing.Size(314, 20)
        Me.chkUseSSL.TabIndex = 437
        Me.chkUseSSL.Text = "SSL"
        '
        'txtSMTPLogin
        '
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPLogin.Appearance = Appearance2
        Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPLogin.Location = New System.Drawing.Point(200, 56)
        Me.txtSMTPLogin.Name = "txtSMTPLogin"
        Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPLogin.TabIndex = 431
        '
        'txtMailFrom
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txtMailFrom.Appearance = Appearance3
        Me.txtMailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMailFrom.Location = New System.Drawing.Point(200, 14)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(314, 19)
        Me.txtMailFrom.TabIndex = 438
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(420, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Tag = "<LS:858#>"
        Me.btnOK.Text = "Uložit"
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(566, 254)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(498, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Tag = "<LS:859#>"
        Me.btnClose.Text = "Zavřít"
        '
        'UltraLabel7
        '
        Appearance4.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance4.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Me.UltraLabel7.Appearance = Appearance4
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(580, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 294)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(580, 44)
        Me.Panel6.TabIndex = 434
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(570, 280)
        Me.UltraTabControl1.TabIndex = 2
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Obecné"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Emailový účet"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1})
        '
        'frmNastaveni_Fill_Panel
        '
        Me.frmNastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.frmNastaveni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmNastaveni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmNastaveni_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmNastaveni_Fill_Panel.Name = "frmNastaveni_Fill_Panel"
        Me.frmNastaveni_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.frmNastaveni_Fill_Panel.Size = New System.Drawing.Size(580, 290)
        Me.frmNastaveni_Fill_Panel.TabIndex = 432
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Globální nastavení"
        Me.IxlezaCaption1.DateFrom = New Date(2012, 9, 19, 9, 22, 46, 651)
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateTo = New Date(2012, 9, 19, 9, 22, 46, 651)
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Globální nastavení systému"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.menu_nastaveni
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.NavigatedGrid = Nothing
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(580, 48)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastYear
        Me.IxlezaCaption1.TabIndex = 433
        Me.IxlezaCaption1.TOPValue = Core.IxlezaCaption.TopSelectEnum.vAll
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewGridLayout = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        Me.IxlezaCaption1.ViewTopSelect = False
        '
        'UltraLabel1
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(16, 14)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(181, 20)
        Me.UltraLabel1.TabIndex = 441
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "URL Webové služby Project.WS :"
        '
        'txtWebServiceURL
        '
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Me.txtWebServiceURL.Appearance = Appearance6
        Me.txtWebServiceURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtWebServiceURL.Location = New System.Drawing.Point(200, 14)
        Me.txtWebServiceURL.Name = "txtWebServiceURL"
        Me.txtWebServiceURL.Size = New System.Drawing.Size(314, 19)
        Me.txtWebServiceURL.TabIndex = 440
        '
        'frmSettingGlobal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 338)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.frmNastaveni_Fill_Panel)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSettingGlobal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Globální nastavení"
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.frmNastaveni_Fill_Panel.ResumeLayout(False)
        CType(Me.txtWebServiceURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSendTestEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtSMTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents nmSMTPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSMTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSSL As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSMTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents frmNastaveni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtWebServiceURL As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
