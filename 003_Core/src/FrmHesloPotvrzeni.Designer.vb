<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHesloPotvrzeni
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
    Friend WithEvents FrmHesloPotvrzeni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents AxCaption1 As Core.DBConnector.AXCaption
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtHeslo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.FrmHesloPotvrzeni_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.AxCaption1 = New Core.DBConnector.AXCaption
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmHesloPotvrzeni_Fill_Panel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtHeslo
        '
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.TxtHeslo.Appearance = Appearance5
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
        Appearance4.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance4
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(25, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Tag = "<LS:812#>"
        Me.Label3.Text = "Heslo:"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Tab2007
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(220, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Tag = "<LS:813#>"
        Me.BtnOK.Text = "Potvrdit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Tab2007
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(298, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 2
        Me.BtnStorno.Tag = "<LS:814#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'FrmHesloPotvrzeni_Fill_Panel
        '
        Me.FrmHesloPotvrzeni_Fill_Panel.Controls.Add(Me.TxtHeslo)
        Me.FrmHesloPotvrzeni_Fill_Panel.Controls.Add(Me.Label3)
        Me.FrmHesloPotvrzeni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmHesloPotvrzeni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmHesloPotvrzeni_Fill_Panel.Location = New System.Drawing.Point(0, 75)
        Me.FrmHesloPotvrzeni_Fill_Panel.Name = "FrmHesloPotvrzeni_Fill_Panel"
        Me.FrmHesloPotvrzeni_Fill_Panel.Size = New System.Drawing.Size(379, 77)
        Me.FrmHesloPotvrzeni_Fill_Panel.TabIndex = 0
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
        Me.Panel3.TabIndex = 430
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(379, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.GDI
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AxCaption1
        '
        Me.AxCaption1.BackColor = System.Drawing.Color.White
        Me.AxCaption1.Caption = "Heslo pro potvrzení"
        Me.AxCaption1.Description = "Pro potvrzení je potřeba zadat potvrzovací heslo do pole ""Heslo pro potvrzení"""
        Me.AxCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxCaption1.Image = My.Resources.Resources.Keys_48
        Me.AxCaption1.Location = New System.Drawing.Point(0, 0)
        Me.AxCaption1.Name = "AxCaption1"
        Me.AxCaption1.Size = New System.Drawing.Size(379, 75)
        Me.AxCaption1.TabIndex = 431
        '
        'FrmHesloPotvrzeni
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(379, 196)
        Me.Controls.Add(Me.FrmHesloPotvrzeni_Fill_Panel)
        Me.Controls.Add(Me.AxCaption1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHesloPotvrzeni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Heslo pro potvrzení"
        CType(Me.TxtHeslo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmHesloPotvrzeni_Fill_Panel.ResumeLayout(False)
        Me.FrmHesloPotvrzeni_Fill_Panel.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
