<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPersonalSetting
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
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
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
        Me.frmNastaveni_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkSendInfoEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmNastaveni_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(528, 229)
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
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance22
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
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance2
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
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance4
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(427, 38)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel12.TabIndex = 435
        Me.UltraLabel12.Text = "Port :"
        '
        'txtSMTPPass
        '
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPPass.Appearance = Appearance15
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
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPServer.Appearance = Appearance6
        Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPServer.Location = New System.Drawing.Point(200, 35)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
        Me.txtSMTPServer.TabIndex = 429
        '
        'UltraLabel10
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel10.Appearance = Appearance5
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
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance1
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
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.Appearance = Appearance10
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
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPLogin.Appearance = Appearance14
        Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPLogin.Location = New System.Drawing.Point(200, 56)
        Me.txtSMTPLogin.Name = "txtSMTPLogin"
        Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPLogin.TabIndex = 431
        '
        'txtMailFrom
        '
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.txtMailFrom.Appearance = Appearance19
        Me.txtMailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMailFrom.Location = New System.Drawing.Point(200, 14)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(314, 19)
        Me.txtMailFrom.TabIndex = 438
        '
        'frmNastaveni_Fill_Panel
        '
        Me.frmNastaveni_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.frmNastaveni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmNastaveni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmNastaveni_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.frmNastaveni_Fill_Panel.Name = "frmNastaveni_Fill_Panel"
        Me.frmNastaveni_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.frmNastaveni_Fill_Panel.Size = New System.Drawing.Size(542, 265)
        Me.frmNastaveni_Fill_Panel.TabIndex = 0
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
        Me.UltraTabControl1.Size = New System.Drawing.Size(532, 255)
        Me.UltraTabControl1.TabIndex = 2
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Obecné"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Emailový účet"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(528, 229)
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(382, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ShowOutline = False
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Tag = "<LS:858#>"
        Me.btnOK.Text = "Uložit"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(460, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowOutline = False
        Me.btnClose.Size = New System.Drawing.Size(72, 25)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Tag = "<LS:859#>"
        Me.btnClose.Text = "Zavřít"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.btnOK)
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 310)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(542, 44)
        Me.Panel6.TabIndex = 431
        '
        'UltraLabel7
        '
        Appearance3.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel7.Appearance = Appearance3
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(542, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Osobní nastavení "
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Osobní nastavení přihlášeného uživatele"
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = Global.IxleZa.Project.My.Resources.Resources.user_nextisheader_32_2
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(542, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastMonth
        Me.IxlezaCaption1.TabIndex = 1
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.chkSendInfoEmail)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(528, 229)
        '
        'chkSendInfoEmail
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Appearance = Appearance7
        Me.chkSendInfoEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Location = New System.Drawing.Point(15, 13)
        Me.chkSendInfoEmail.Name = "chkSendInfoEmail"
        Me.chkSendInfoEmail.Size = New System.Drawing.Size(493, 20)
        Me.chkSendInfoEmail.TabIndex = 0
        Me.chkSendInfoEmail.Text = "Odesílat informační email při změně stavu"
        '
        'frmPersonalSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(542, 354)
        Me.Controls.Add(Me.frmNastaveni_Fill_Panel)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPersonalSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Osobní nastavení uživatele"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmNastaveni_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmNastaveni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSendTestEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents nmSMTPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSMTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSSL As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSMTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkSendInfoEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
