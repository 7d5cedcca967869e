<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddUzivatel_Wizard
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.AddUzivatel_Wizard_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtRodneCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPrijmeni = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtJmeno = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboTitulPred = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboTitulZa = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddUzivatel_Wizard_Fill_Panel.SuspendLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'AddUzivatel_Wizard_Fill_Panel
        '
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.TxtRodneCislo)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.Label6)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.TxtPrijmeni)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.TxtJmeno)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.Label7)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.Label3)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.CboTitulPred)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.Label2)
        Me.AddUzivatel_Wizard_Fill_Panel.Controls.Add(Me.CboTitulZa)
        Me.AddUzivatel_Wizard_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddUzivatel_Wizard_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddUzivatel_Wizard_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.AddUzivatel_Wizard_Fill_Panel.Name = "AddUzivatel_Wizard_Fill_Panel"
        Me.AddUzivatel_Wizard_Fill_Panel.Size = New System.Drawing.Size(376, 156)
        Me.InboxControlStyler1.SetStyleSettings(Me.AddUzivatel_Wizard_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.AddUzivatel_Wizard_Fill_Panel.TabIndex = 0
        '
        'UltraLabel2
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance5
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(216, 25)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(135, 18)
        Me.UltraLabel2.TabIndex = 263
        Me.UltraLabel2.Tag = "<LS:2087#>"
        Me.UltraLabel2.Text = "(pouze čísla bez lomítka)"
        '
        'TxtRodneCislo
        '
        Me.TxtRodneCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtRodneCislo.Location = New System.Drawing.Point(106, 24)
        Me.TxtRodneCislo.MaxLength = 10
        Me.TxtRodneCislo.Name = "TxtRodneCislo"
        Me.TxtRodneCislo.Size = New System.Drawing.Size(104, 19)
        Me.TxtRodneCislo.TabIndex = 0
        Me.TxtRodneCislo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(294, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:2093#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'UltraLabel1
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance9
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(26, 26)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(78, 18)
        Me.UltraLabel1.TabIndex = 262
        Me.UltraLabel1.Tag = "<LS:2086#>"
        Me.UltraLabel1.Text = "Rodné číslo :"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(216, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:2092#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label6
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance2
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(26, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 18)
        Me.Label6.TabIndex = 259
        Me.Label6.Tag = "<LS:2088#>"
        Me.Label6.Text = "Titul :"
        '
        'TxtPrijmeni
        '
        Me.TxtPrijmeni.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtPrijmeni.Location = New System.Drawing.Point(106, 90)
        Me.TxtPrijmeni.MaxLength = 70
        Me.TxtPrijmeni.Name = "TxtPrijmeni"
        Me.TxtPrijmeni.Size = New System.Drawing.Size(246, 19)
        Me.TxtPrijmeni.TabIndex = 3
        Me.TxtPrijmeni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'TxtJmeno
        '
        Me.TxtJmeno.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtJmeno.Location = New System.Drawing.Point(106, 68)
        Me.TxtJmeno.MaxLength = 50
        Me.TxtJmeno.Name = "TxtJmeno"
        Me.TxtJmeno.Size = New System.Drawing.Size(246, 19)
        Me.TxtJmeno.TabIndex = 2
        Me.TxtJmeno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance4
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(26, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 18)
        Me.Label7.TabIndex = 260
        Me.Label7.Tag = "<LS:2091#>"
        Me.Label7.Text = "Titul za :"
        '
        'Label3
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance1
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(26, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 18)
        Me.Label3.TabIndex = 238
        Me.Label3.Tag = "<LS:2090#>"
        Me.Label3.Text = "Příjmení :"
        '
        'CboTitulPred
        '
        Me.CboTitulPred.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.CboTitulPred.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CboTitulPred.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulPred.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.CboTitulPred.Location = New System.Drawing.Point(106, 46)
        Me.CboTitulPred.MaxDropDownItems = 15
        Me.CboTitulPred.MaxLength = 50
        Me.CboTitulPred.Name = "CboTitulPred"
        Me.CboTitulPred.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulPred.TabIndex = 1
        Me.CboTitulPred.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(26, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 18)
        Me.Label2.TabIndex = 234
        Me.Label2.Tag = "<LS:2089#>"
        Me.Label2.Text = "Jméno :"
        '
        'CboTitulZa
        '
        Me.CboTitulZa.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Me.CboTitulZa.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CboTitulZa.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTitulZa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.CboTitulZa.Location = New System.Drawing.Point(106, 112)
        Me.CboTitulZa.MaxDropDownItems = 15
        Me.CboTitulZa.MaxLength = 20
        Me.CboTitulZa.Name = "CboTitulZa"
        Me.CboTitulZa.Size = New System.Drawing.Size(70, 19)
        Me.CboTitulZa.TabIndex = 4
        Me.CboTitulZa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 156)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(376, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel8, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel8.TabIndex = 369
        '
        'UltraLabel6
        '
        Appearance6.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance6.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance6
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(376, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AddUzivatel_Wizard
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(376, 200)
        Me.Controls.Add(Me.AddUzivatel_Wizard_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddUzivatel_Wizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Průvodce přidáním uživatele"
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddUzivatel_Wizard_Fill_Panel.ResumeLayout(False)
        Me.AddUzivatel_Wizard_Fill_Panel.PerformLayout()
        CType(Me.TxtRodneCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrijmeni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJmeno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTitulPred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTitulZa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents AddUzivatel_Wizard_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents TxtRodneCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPrijmeni As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtJmeno As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboTitulZa As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboTitulPred As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
End Class
