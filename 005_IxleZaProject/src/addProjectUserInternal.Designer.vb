<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addProjectUserInternal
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
        Me.chkSendInfoEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUsers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkSetting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkCharts = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkTaskManagemet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkProjects = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lstUsers = New Infragistics.Win.UltraWinListView.UltraListView
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtEmail = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPhone = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtHeslo = New Infragistics.Win.Misc.UltraLabel
        Me.txtPwd = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtLogin = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTaskManagemet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProjects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPwd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSendInfoEmail
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Appearance = Appearance1
        Me.chkSendInfoEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendInfoEmail.Location = New System.Drawing.Point(185, 87)
        Me.chkSendInfoEmail.Name = "chkSendInfoEmail"
        Me.chkSendInfoEmail.Size = New System.Drawing.Size(260, 20)
        Me.chkSendInfoEmail.TabIndex = 61
        Me.chkSendInfoEmail.Text = "Odesílat informační email při změně stavu"
        '
        'chkUsers
        '
        Me.chkUsers.Location = New System.Drawing.Point(185, 292)
        Me.chkUsers.Name = "chkUsers"
        Me.chkUsers.Size = New System.Drawing.Size(260, 20)
        Me.chkUsers.TabIndex = 80
        Me.chkUsers.Text = "Uživatelé"
        '
        'chkSetting
        '
        Me.chkSetting.Location = New System.Drawing.Point(185, 266)
        Me.chkSetting.Name = "chkSetting"
        Me.chkSetting.Size = New System.Drawing.Size(260, 20)
        Me.chkSetting.TabIndex = 79
        Me.chkSetting.Text = "Nastavení"
        '
        'chkCharts
        '
        Me.chkCharts.Location = New System.Drawing.Point(185, 240)
        Me.chkCharts.Name = "chkCharts"
        Me.chkCharts.Size = New System.Drawing.Size(260, 20)
        Me.chkCharts.TabIndex = 78
        Me.chkCharts.Text = "Statistiky a grafy"
        '
        'chkTaskManagemet
        '
        Me.chkTaskManagemet.Location = New System.Drawing.Point(185, 214)
        Me.chkTaskManagemet.Name = "chkTaskManagemet"
        Me.chkTaskManagemet.Size = New System.Drawing.Size(260, 20)
        Me.chkTaskManagemet.TabIndex = 77
        Me.chkTaskManagemet.Text = "Správa úloh"
        '
        'chkProjects
        '
        Me.chkProjects.Location = New System.Drawing.Point(185, 188)
        Me.chkProjects.Name = "chkProjects"
        Me.chkProjects.Size = New System.Drawing.Size(260, 20)
        Me.chkProjects.TabIndex = 76
        Me.chkProjects.Text = "Projekty"
        '
        'lstUsers
        '
        Me.lstUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.lstUsers.Dock = System.Windows.Forms.DockStyle.Right
        Me.lstUsers.Location = New System.Drawing.Point(464, 0)
        Me.lstUsers.MainColumn.Key = "UserName"
        Me.lstUsers.MainColumn.Text = "Uživatelé (povolit/zakázat)"
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(248, 326)
        Me.lstUsers.TabIndex = 75
        Me.lstUsers.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.lstUsers.View = Infragistics.Win.UltraWinListView.UltraListViewStyle.Details
        Me.lstUsers.ViewSettingsDetails.AutoFitColumns = Infragistics.Win.UltraWinListView.AutoFitColumns.HeaderAndItems
        Me.lstUsers.ViewSettingsDetails.ColumnHeaderStyle = Infragistics.Win.HeaderStyle.Standard
        '
        'UltraLabel5
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance2
        Me.UltraLabel5.Location = New System.Drawing.Point(13, 60)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel5.TabIndex = 74
        Me.UltraLabel5.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(185, 60)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(260, 21)
        Me.txtEmail.TabIndex = 73
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(628, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Storno"
        '
        'UltraLabel4
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance3
        Me.UltraLabel4.Location = New System.Drawing.Point(13, 35)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel4.TabIndex = 72
        Me.UltraLabel4.Text = "Telefon"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(185, 35)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(260, 21)
        Me.txtPhone.TabIndex = 71
        '
        'txtHeslo
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.txtHeslo.Appearance = Appearance4
        Me.txtHeslo.Location = New System.Drawing.Point(13, 161)
        Me.txtHeslo.Name = "txtHeslo"
        Me.txtHeslo.Size = New System.Drawing.Size(166, 21)
        Me.txtHeslo.TabIndex = 70
        Me.txtHeslo.Text = "Heslo"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(185, 161)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.Size = New System.Drawing.Size(126, 21)
        Me.txtPwd.TabIndex = 69
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(550, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'UltraLabel3
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextHAlignAsString = "Right"
        Appearance5.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance5
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 136)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel3.TabIndex = 68
        Me.UltraLabel3.Text = "Login"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(185, 136)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(126, 21)
        Me.txtLogin.TabIndex = 67
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.Location = New System.Drawing.Point(13, 111)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel2.TabIndex = 66
        Me.UltraLabel2.Text = "Info"
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(185, 111)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Size = New System.Drawing.Size(260, 21)
        Me.txtInfo.TabIndex = 65
        '
        'UltraLabel1
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Right"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(166, 21)
        Me.UltraLabel1.TabIndex = 64
        Me.UltraLabel1.Text = "Název"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel14)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 326)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 49)
        Me.Panel1.TabIndex = 62
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(185, 10)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(260, 21)
        Me.txtNazev.TabIndex = 63
        '
        'UltraLabel14
        '
        Appearance8.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance8.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Me.UltraLabel14.Appearance = Appearance8
        Me.UltraLabel14.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel14.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(712, 1)
        Me.UltraLabel14.TabIndex = 10
        Me.UltraLabel14.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel14.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel14.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(463, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 326)
        Me.Panel2.TabIndex = 81
        '
        'addProjectResourceByPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 375)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.chkSendInfoEmail)
        Me.Controls.Add(Me.chkUsers)
        Me.Controls.Add(Me.chkSetting)
        Me.Controls.Add(Me.chkCharts)
        Me.Controls.Add(Me.chkTaskManagemet)
        Me.Controls.Add(Me.chkProjects)
        Me.Controls.Add(Me.lstUsers)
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
        Me.Name = "addProjectResourceByPartner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uživatel"
        CType(Me.chkSendInfoEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCharts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTaskManagemet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPwd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSendInfoEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUsers As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSetting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCharts As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTaskManagemet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProjects As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lstUsers As Infragistics.Win.UltraWinListView.UltraListView
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEmail As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPhone As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHeslo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPwd As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLogin As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtInfo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
