<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addProjectUserPartner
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
        Dim UltraLabel14_Appearance As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim chkSendInfoEmail_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraLabel14_Appearance = New Infragistics.Win.Appearance
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtHeslo = New Infragistics.Win.Misc.UltraLabel
        Me.txtPwd = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkSendInfoEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkPlaceneUpravy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1.SuspendLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPwd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPlaceneUpravy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(386, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel1.TabIndex = 44
        Me.UltraLabel1.Text = "Název"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(308, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 227)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 49)
        Me.Panel1.TabIndex = 8
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(184, 12)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(260, 21)
        Me.txtNazev.TabIndex = 0
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 113)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel2.TabIndex = 46
        Me.UltraLabel2.Text = "Info"
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(184, 113)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(260, 21)
        Me.txtInfo.TabIndex = 4
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 138)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel3.TabIndex = 48
        Me.UltraLabel3.Text = "Login"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(184, 138)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(126, 21)
        Me.txtLogin.TabIndex = 5
        '
        'txtHeslo
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.txtHeslo.Appearance = Appearance4
        Me.txtHeslo.Location = New System.Drawing.Point(12, 163)
        Me.txtHeslo.Name = "txtHeslo"
        Me.txtHeslo.Size = New System.Drawing.Size(166, 21)
        Me.txtHeslo.TabIndex = 50
        Me.txtHeslo.Text = "Heslo"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(184, 163)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.Size = New System.Drawing.Size(126, 21)
        Me.txtPwd.TabIndex = 6
        '
        'UltraLabel4
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance6
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 37)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel4.TabIndex = 52
        Me.UltraLabel4.Text = "Telefon"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(184, 37)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(260, 21)
        Me.txtPhone.TabIndex = 1
        '
        'UltraLabel5
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance7
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 62)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel5.TabIndex = 54
        Me.UltraLabel5.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(184, 62)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(260, 21)
        Me.txtEmail.TabIndex = 2
        '
        'chkSendInfoEmail
        '
        chkSendInfoEmail_Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Appearance = chkSendInfoEmail_Appearance
        Me.chkSendInfoEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Location = New System.Drawing.Point(184, 89)
        Me.chkSendInfoEmail.Name = "chkSendInfoEmail"
        Me.chkSendInfoEmail.Size = New System.Drawing.Size(260, 20)
        Me.chkSendInfoEmail.TabIndex = 3
        Me.chkSendInfoEmail.Text = "Odesílat informační email při změně stavu"
        '
        'chkPlaceneUpravy
        '
        Me.chkPlaceneUpravy.Location = New System.Drawing.Point(184, 190)
        Me.chkPlaceneUpravy.Name = "chkPlaceneUpravy"
        Me.chkPlaceneUpravy.Size = New System.Drawing.Size(260, 20)
        Me.chkPlaceneUpravy.TabIndex = 7
        Me.chkPlaceneUpravy.Text = "Možnost potvrzovat placené úpravy"
        '
        'UltraLabel14
        '
        UltraLabel14_Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        UltraLabel14_Appearance.BackColor2 = System.Drawing.Color.SteelBlue
        UltraLabel14_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel14.Appearance = UltraLabel14_Appearance
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(470, 1)
        Me.UltraLabel14.TabIndex = 10
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDIPlus
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'addProjectResource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(470, 276)
        Me.Controls.Add(Me.chkPlaceneUpravy)
        Me.Controls.Add(Me.chkSendInfoEmail)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtHeslo)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNazev)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "addProjectResource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uživatel"
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPwd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPlaceneUpravy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtInfo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHeslo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPwd As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkSendInfoEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPlaceneUpravy As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
End Class
