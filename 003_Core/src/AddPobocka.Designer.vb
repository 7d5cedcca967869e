<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddPobocka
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
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.AddPobocka_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.chkIsHountingGroup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chk_AgentStateChange = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkShowInManager = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblComputerName = New Infragistics.Win.Misc.UltraLabel
        Me.txtNazevPobocky = New Infragistics.Win.Misc.UltraLabel
        Me.txtCisloPobocky = New Infragistics.Win.Misc.UltraLabel
        Me.cboComputerName = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.chkRegister = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtKlapka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkCannotLogoutFromQueue = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.AddPobocka_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.chkIsHountingGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_AgentStateChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowInManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboComputerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKlapka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCannotLogoutFromQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddPobocka_Fill_Panel
        '
        Me.AddPobocka_Fill_Panel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.chkCannotLogoutFromQueue)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.Panel2)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.chkIsHountingGroup)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.chk_AgentStateChange)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.chkShowInManager)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.lblComputerName)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.txtNazevPobocky)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.txtCisloPobocky)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.cboComputerName)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.chkRegister)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.txtPopis)
        Me.AddPobocka_Fill_Panel.Controls.Add(Me.txtKlapka)
        Me.AddPobocka_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddPobocka_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddPobocka_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.AddPobocka_Fill_Panel.Name = "AddPobocka_Fill_Panel"
        Me.AddPobocka_Fill_Panel.Size = New System.Drawing.Size(653, 335)
        Me.AddPobocka_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel7)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 291)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(653, 44)
        Me.Panel2.TabIndex = 362
        '
        'UltraLabel7
        '
        Appearance9.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance9.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance9.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance9
        Me.UltraLabel7.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(653, 1)
        Me.UltraLabel7.TabIndex = 9
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(570, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 342
        Me.BtnStorno.Tag = "<LS:1868#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(492, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 25)
        Me.BtnOk.TabIndex = 341
        Me.BtnOk.Tag = "<LS:1867#>"
        Me.BtnOk.Text = "Uložit"
        '
        'chkIsHountingGroup
        '
        Me.chkIsHountingGroup.Location = New System.Drawing.Point(26, 127)
        Me.chkIsHountingGroup.Name = "chkIsHountingGroup"
        Me.chkIsHountingGroup.Size = New System.Drawing.Size(206, 20)
        Me.chkIsHountingGroup.TabIndex = 126
        Me.chkIsHountingGroup.Text = "Tato pobočka je výzváněcí skupina "
        '
        'chk_AgentStateChange
        '
        Me.chk_AgentStateChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_AgentStateChange.Location = New System.Drawing.Point(26, 204)
        Me.chk_AgentStateChange.Name = "chk_AgentStateChange"
        Me.chk_AgentStateChange.Size = New System.Drawing.Size(529, 20)
        Me.chk_AgentStateChange.TabIndex = 125
        Me.chk_AgentStateChange.Text = "Automaticky přihlašovat/odhlašovat  pobočku do skupiny "
        '
        'chkShowInManager
        '
        Me.chkShowInManager.Location = New System.Drawing.Point(26, 102)
        Me.chkShowInManager.Name = "chkShowInManager"
        Me.chkShowInManager.Size = New System.Drawing.Size(529, 20)
        Me.chkShowInManager.TabIndex = 124
        Me.chkShowInManager.Text = "Zobrazit provoz na pobočce v Manageru"
        '
        'lblComputerName
        '
        Me.lblComputerName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblComputerName.Location = New System.Drawing.Point(26, 255)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(326, 23)
        Me.lblComputerName.TabIndex = 123
        Me.lblComputerName.Text = "Doménové jméno počítače u kterého je tato pobočka připojena : "
        '
        'txtNazevPobocky
        '
        Me.txtNazevPobocky.Location = New System.Drawing.Point(8, 52)
        Me.txtNazevPobocky.Name = "txtNazevPobocky"
        Me.txtNazevPobocky.Size = New System.Drawing.Size(100, 23)
        Me.txtNazevPobocky.TabIndex = 122
        Me.txtNazevPobocky.Text = "Název pobočky : "
        '
        'txtCisloPobocky
        '
        Me.txtCisloPobocky.Location = New System.Drawing.Point(8, 24)
        Me.txtCisloPobocky.Name = "txtCisloPobocky"
        Me.txtCisloPobocky.Size = New System.Drawing.Size(100, 23)
        Me.txtCisloPobocky.TabIndex = 121
        Me.txtCisloPobocky.Text = "Číslo pobočky : "
        '
        'cboComputerName
        '
        Me.cboComputerName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboComputerName.Location = New System.Drawing.Point(358, 251)
        Me.cboComputerName.Name = "cboComputerName"
        Me.cboComputerName.Size = New System.Drawing.Size(287, 21)
        Me.cboComputerName.TabIndex = 120
        '
        'chkRegister
        '
        Me.chkRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRegister.Location = New System.Drawing.Point(26, 180)
        Me.chkRegister.Name = "chkRegister"
        Me.chkRegister.Size = New System.Drawing.Size(529, 20)
        Me.chkRegister.TabIndex = 119
        Me.chkRegister.Text = "Registrovat pobočku pro dohled v telefonní ústředně "
        '
        'txtPopis
        '
        Me.txtPopis.Location = New System.Drawing.Point(129, 51)
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(466, 21)
        Me.txtPopis.TabIndex = 118
        '
        'txtKlapka
        '
        Me.txtKlapka.Location = New System.Drawing.Point(129, 24)
        Me.txtKlapka.Name = "txtKlapka"
        Me.txtKlapka.Size = New System.Drawing.Size(100, 21)
        Me.txtKlapka.TabIndex = 116
        '
        'chkCannotLogoutFromQueue
        '
        Me.chkCannotLogoutFromQueue.Location = New System.Drawing.Point(26, 153)
        Me.chkCannotLogoutFromQueue.Name = "chkCannotLogoutFromQueue"
        Me.chkCannotLogoutFromQueue.Size = New System.Drawing.Size(234, 20)
        Me.chkCannotLogoutFromQueue.TabIndex = 363
        Me.chkCannotLogoutFromQueue.Text = "Zakázat pobočce odhlásit se ze skupiny"
        '
        'AddPobocka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 335)
        Me.Controls.Add(Me.AddPobocka_Fill_Panel)
        Me.Name = "AddPobocka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pobočka telefonní ústředny"
        Me.AddPobocka_Fill_Panel.ResumeLayout(False)
        Me.AddPobocka_Fill_Panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.chkIsHountingGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_AgentStateChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowInManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboComputerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKlapka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCannotLogoutFromQueue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AddPobocka_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents lblComputerName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtNazevPobocky As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCisloPobocky As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboComputerName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkRegister As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtKlapka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkShowInManager As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chk_AgentStateChange As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIsHountingGroup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkCannotLogoutFromQueue As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
