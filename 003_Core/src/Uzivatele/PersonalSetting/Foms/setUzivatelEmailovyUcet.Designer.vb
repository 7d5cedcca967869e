Namespace Uzivatele.PersonalSetting.Foms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class setUzivatelEmailovyUcet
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnSendTestEmail = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.txtMailFrom = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSMTPLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.chkUseSSL = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtSMTPPass = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.nmSMTPPort = New System.Windows.Forms.NumericUpDown
        Me.txtSMTPServer = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(317, 146)
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(168, 28)
        Me.btnSendTestEmail.TabIndex = 7
        Me.btnSendTestEmail.Text = "Odeslat zkušební email"
        '
        'UltraLabel13
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance1
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(13, 33)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(155, 20)
        Me.UltraLabel13.TabIndex = 451
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Emailová adresa odesílatele:"
        '
        'UltraLabel9
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance2
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(13, 54)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(155, 20)
        Me.UltraLabel9.TabIndex = 442
        Me.UltraLabel9.Tag = "<LS:1509#>"
        Me.UltraLabel9.Text = "SMTP Server :"
        '
        'txtMailFrom
        '
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.txtMailFrom.Appearance = Appearance3
        Me.txtMailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMailFrom.Location = New System.Drawing.Point(171, 33)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(314, 19)
        Me.txtMailFrom.TabIndex = 1
        '
        'UltraLabel11
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance4
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(13, 96)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(155, 20)
        Me.UltraLabel11.TabIndex = 446
        Me.UltraLabel11.Tag = "<LS:1511#>"
        Me.UltraLabel11.Text = "Přihlašovací heslo :"
        '
        'txtSMTPLogin
        '
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPLogin.Appearance = Appearance5
        Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPLogin.Location = New System.Drawing.Point(171, 75)
        Me.txtSMTPLogin.Name = "txtSMTPLogin"
        Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPLogin.TabIndex = 4
        '
        'UltraLabel12
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance6
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(398, 57)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel12.TabIndex = 447
        Me.UltraLabel12.Text = "Port :"
        '
        'chkUseSSL
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.Appearance = Appearance7
        Me.chkUseSSL.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSSL.Location = New System.Drawing.Point(171, 120)
        Me.chkUseSSL.Name = "chkUseSSL"
        Me.chkUseSSL.Size = New System.Drawing.Size(314, 20)
        Me.chkUseSSL.TabIndex = 6
        Me.chkUseSSL.Text = "SSL"
        '
        'txtSMTPPass
        '
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPPass.Appearance = Appearance8
        Me.txtSMTPPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPPass.Location = New System.Drawing.Point(171, 96)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPPass.TabIndex = 5
        '
        'UltraLabel10
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel10.Appearance = Appearance9
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(13, 75)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(155, 20)
        Me.UltraLabel10.TabIndex = 444
        Me.UltraLabel10.Tag = "<LS:1510#>"
        Me.UltraLabel10.Text = "Uživatelské jméno :"
        '
        'nmSMTPPort
        '
        Me.nmSMTPPort.Location = New System.Drawing.Point(435, 54)
        Me.nmSMTPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nmSMTPPort.Name = "nmSMTPPort"
        Me.nmSMTPPort.Size = New System.Drawing.Size(50, 20)
        Me.nmSMTPPort.TabIndex = 3
        Me.nmSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtSMTPServer
        '
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPServer.Appearance = Appearance10
        Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPServer.Location = New System.Drawing.Point(171, 54)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
        Me.txtSMTPServer.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 197)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(500, 44)
        Me.Panel2.TabIndex = 8
        '
        'UltraLabel2
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance11
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(500, 1)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnStorno.Location = New System.Drawing.Point(417, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:1868#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnOk.Location = New System.Drawing.Point(339, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 25)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Tag = ""
        Me.BtnOk.Text = "Uložit"
        '
        'UltraLabel1
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance16
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(155, 20)
        Me.UltraLabel1.TabIndex = 455
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Název účtu :"
        '
        'txtNazev
        '
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.txtNazev.Appearance = Appearance12
        Me.txtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtNazev.Location = New System.Drawing.Point(171, 12)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(314, 19)
        Me.txtNazev.TabIndex = 0
        '
        'setUzivatelEmailovyUcet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 241)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtNazev)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSendTestEmail)
        Me.Controls.Add(Me.UltraLabel13)
        Me.Controls.Add(Me.UltraLabel9)
        Me.Controls.Add(Me.txtMailFrom)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.txtSMTPLogin)
        Me.Controls.Add(Me.UltraLabel12)
        Me.Controls.Add(Me.chkUseSSL)
        Me.Controls.Add(Me.txtSMTPPass)
        Me.Controls.Add(Me.UltraLabel10)
        Me.Controls.Add(Me.nmSMTPPort)
        Me.Controls.Add(Me.txtSMTPServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "setUzivatelEmailovyUcet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfigurace emailového účtu"
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSendTestEmail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMailFrom As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSMTPLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseSSL As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSMTPPass As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmSMTPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSMTPServer As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
End Namespace
