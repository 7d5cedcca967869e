Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlEmail
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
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
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox4
        '
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Me.UltraGroupBox4.ContentAreaAppearance = Appearance5
        Me.UltraGroupBox4.ContentPadding.Bottom = 15
        Me.UltraGroupBox4.ContentPadding.Left = 15
        Me.UltraGroupBox4.ContentPadding.Right = 15
        Me.UltraGroupBox4.ContentPadding.Top = 15
        Me.UltraGroupBox4.Controls.Add(Me.btnSendTestEmail)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel12)
        Me.UltraGroupBox4.Controls.Add(Me.txtSMTPPass)
        Me.UltraGroupBox4.Controls.Add(Me.nmSMTPPort)
        Me.UltraGroupBox4.Controls.Add(Me.txtSMTPServer)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel13)
        Me.UltraGroupBox4.Controls.Add(Me.chkUseSSL)
        Me.UltraGroupBox4.Controls.Add(Me.txtSMTPLogin)
        Me.UltraGroupBox4.Controls.Add(Me.txtMailFrom)
        Me.UltraGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(820, 193)
        Me.UltraGroupBox4.TabIndex = 415
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Location = New System.Drawing.Point(390, 149)
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(168, 28)
        Me.btnSendTestEmail.TabIndex = 428
        Me.btnSendTestEmail.Text = "Odeslat zkušební email"
        '
        'UltraLabel9
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraLabel9.Appearance = Appearance8
        Me.UltraLabel9.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel9.Location = New System.Drawing.Point(20, 41)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(221, 20)
        Me.UltraLabel9.TabIndex = 418
        Me.UltraLabel9.Tag = "<LS:1509#>"
        Me.UltraLabel9.Text = "SMTP Server :"
        '
        'UltraLabel11
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel11.Appearance = Appearance9
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Location = New System.Drawing.Point(20, 83)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(221, 20)
        Me.UltraLabel11.TabIndex = 422
        Me.UltraLabel11.Tag = "<LS:1511#>"
        Me.UltraLabel11.Text = "Přihlašovací heslo :"
        '
        'UltraLabel12
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel12.Appearance = Appearance6
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(471, 44)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel12.TabIndex = 423
        Me.UltraLabel12.Text = "Port :"
        '
        'txtSMTPPass
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPPass.Appearance = Appearance1
        Me.txtSMTPPass.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPPass.Location = New System.Drawing.Point(244, 83)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPPass.TabIndex = 421
        '
        'nmSMTPPort
        '
        Me.nmSMTPPort.Location = New System.Drawing.Point(508, 41)
        Me.nmSMTPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nmSMTPPort.Name = "nmSMTPPort"
        Me.nmSMTPPort.Size = New System.Drawing.Size(50, 20)
        Me.nmSMTPPort.TabIndex = 424
        Me.nmSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'txtSMTPServer
        '
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPServer.Appearance = Appearance2
        Me.txtSMTPServer.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPServer.Location = New System.Drawing.Point(244, 41)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(213, 19)
        Me.txtSMTPServer.TabIndex = 417
        '
        'UltraLabel10
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel10.Appearance = Appearance3
        Me.UltraLabel10.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel10.Location = New System.Drawing.Point(20, 62)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(221, 20)
        Me.UltraLabel10.TabIndex = 420
        Me.UltraLabel10.Tag = "<LS:1510#>"
        Me.UltraLabel10.Text = "Uživatelské jméno :"
        '
        'UltraLabel13
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.UltraLabel13.Appearance = Appearance4
        Me.UltraLabel13.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel13.Location = New System.Drawing.Point(20, 20)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(221, 20)
        Me.UltraLabel13.TabIndex = 427
        Me.UltraLabel13.Tag = ""
        Me.UltraLabel13.Text = "Emailová adresa odesílatele:"
        '
        'chkUseSSL
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.Appearance = Appearance7
        Me.chkUseSSL.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSSL.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseSSL.Location = New System.Drawing.Point(244, 107)
        Me.chkUseSSL.Name = "chkUseSSL"
        Me.chkUseSSL.Size = New System.Drawing.Size(314, 20)
        Me.chkUseSSL.TabIndex = 425
        Me.chkUseSSL.Text = "SSL"
        '
        'txtSMTPLogin
        '
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.txtSMTPLogin.Appearance = Appearance10
        Me.txtSMTPLogin.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSMTPLogin.Location = New System.Drawing.Point(244, 62)
        Me.txtSMTPLogin.Name = "txtSMTPLogin"
        Me.txtSMTPLogin.Size = New System.Drawing.Size(314, 19)
        Me.txtSMTPLogin.TabIndex = 419
        '
        'txtMailFrom
        '
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.txtMailFrom.Appearance = Appearance11
        Me.txtMailFrom.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMailFrom.Location = New System.Drawing.Point(244, 20)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.Size = New System.Drawing.Size(314, 19)
        Me.txtMailFrom.TabIndex = 426
        '
        'sctlEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraGroupBox4)
        Me.Name = "sctlEmail"
        Me.Size = New System.Drawing.Size(820, 348)
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.txtSMTPPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSSL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMTPLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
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
    Friend WithEvents btnSendTestEmail As Infragistics.Win.Misc.UltraButton
End Class
End Namespace
