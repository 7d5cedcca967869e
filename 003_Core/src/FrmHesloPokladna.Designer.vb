<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHesloPokladna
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

    Friend WithEvents TxtHeslo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FrmHesloPokladna_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtHeslo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.FrmHesloPokladna_Fill_Panel = New System.Windows.Forms.Panel
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmHesloPokladna_Fill_Panel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtHeslo
        '
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.TxtHeslo.Appearance = Appearance10
        Me.TxtHeslo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtHeslo.Location = New System.Drawing.Point(92, 25)
        Me.TxtHeslo.Name = "TxtHeslo"
        Me.TxtHeslo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtHeslo.Size = New System.Drawing.Size(244, 19)
        Me.TxtHeslo.TabIndex = 0
        Me.TxtHeslo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance11
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 19)
        Me.Label3.TabIndex = 22
        Me.Label3.Tag = "<LS:805#>"
        Me.Label3.Text = "Heslo:"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(298, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 2
        Me.BtnStorno.Tag = "<LS:807#>"
        Me.BtnStorno.Text = "Zavřít"
        Me.BtnStorno.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(220, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Tag = "<LS:806#>"
        Me.BtnOK.Text = "Potvrdit"
        Me.BtnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FrmHesloPokladna_Fill_Panel
        '
        Me.FrmHesloPokladna_Fill_Panel.Controls.Add(Me.TxtHeslo)
        Me.FrmHesloPokladna_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmHesloPokladna_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmHesloPokladna_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmHesloPokladna_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.FrmHesloPokladna_Fill_Panel.Name = "FrmHesloPokladna_Fill_Panel"
        Me.FrmHesloPokladna_Fill_Panel.Size = New System.Drawing.Size(379, 77)
        Me.FrmHesloPokladna_Fill_Panel.TabIndex = 0
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Heslo pro pokladnu"
        Me.AxCaption1.Description = "Pro vstup do pokladny je potřeba zadat ""heslo pro vstup do pokladny"""
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Keys_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(379, 75)
        Me.AxCaption1.TabIndex = 30
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.BtnStorno)
        Me.Panel3.Controls.Add(Me.BtnOK)
        Me.Panel3.Controls.Add(Me.UltraLabel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 152)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(379, 44)
        Me.Panel3.TabIndex = 431
        '
        'UltraLabel2
        '
        Appearance12.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance12.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(379, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'FrmHesloPokladna
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(379, 196)
        Me.Controls.Add(Me.FrmHesloPokladna_Fill_Panel)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHesloPokladna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Heslo pro potvrzení"
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmHesloPokladna_Fill_Panel.ResumeLayout(False)
        Me.FrmHesloPokladna_Fill_Panel.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
