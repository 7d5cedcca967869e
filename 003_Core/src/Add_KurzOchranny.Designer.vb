<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_KurzOchranny
    Inherits System.Windows.Forms.Form

    Friend WithEvents Add_KurzOchranny_Fill_Panel As System.Windows.Forms.Panel

    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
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

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton

    Friend WithEvents CboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_KoefNakup As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_KoefProdej As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.nm_KoefProdej = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_KoefNakup = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Add_KurzOchranny_Fill_Panel = New System.Windows.Forms.Panel
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_KoefProdej, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_KoefNakup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Add_KurzOchranny_Fill_Panel.SuspendLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance1
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(114, 20)
        Me.Label3.TabIndex = 335
        Me.Label3.Tag = "<LS:610#>"
        Me.Label3.Text = "Nákupní koeficient :"
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance2
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(114, 20)
        Me.Label1.TabIndex = 327
        Me.Label1.Tag = "<LS:608#>"
        Me.Label1.Text = "Měna :"
        '
        'CboMena
        '
        Me.CboMena.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.CboMena.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.CboMena.DropDownStyle = CType(1, Infragistics.Win.DropDownStyle)
        Me.CboMena.Location = New System.Drawing.Point(140, 12)
        Me.CboMena.Name = "CboMena"
        Me.CboMena.Size = New System.Drawing.Size(212, 19)
        Me.CboMena.TabIndex = 324
        '
        'nm_KoefProdej
        '
        Me.nm_KoefProdej.AutoSize = False
        Me.nm_KoefProdej.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.nm_KoefProdej.FormatString = "##0.0000"
        Me.nm_KoefProdej.Location = New System.Drawing.Point(140, 34)
        Me.nm_KoefProdej.MaskInput = "nnnn.nnnn"
        Me.nm_KoefProdej.Name = "nm_KoefProdej"
        Me.nm_KoefProdej.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_KoefProdej.Size = New System.Drawing.Size(78, 20)
        Me.nm_KoefProdej.TabIndex = 328
        '
        'Label2
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance3
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(114, 20)
        Me.Label2.TabIndex = 329
        Me.Label2.Tag = "<LS:609#>"
        Me.Label2.Text = "Prodejní koeficient :"
        '
        'nm_KoefNakup
        '
        Me.nm_KoefNakup.AutoSize = False
        Me.nm_KoefNakup.BorderStyle = CType(7, Infragistics.Win.UIElementBorderStyle)
        Me.nm_KoefNakup.FormatString = "##0.0000"
        Me.nm_KoefNakup.Location = New System.Drawing.Point(140, 56)
        Me.nm_KoefNakup.MaskInput = "nnnn.nnnn"
        Me.nm_KoefNakup.Name = "nm_KoefNakup"
        Me.nm_KoefNakup.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_KoefNakup.Size = New System.Drawing.Size(78, 20)
        Me.nm_KoefNakup.TabIndex = 334
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(282, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 323
        Me.BtnStorno.Tag = "<LS:612#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = Global.Core.My.Resources.Resources.Save1
        Appearance4.ImageHAlign = CType(1, Infragistics.Win.HAlign)
        Me.BtnOK.Appearance = Appearance4
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(204, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 322
        Me.BtnOK.Tag = "<LS:611#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Add_KurzOchranny_Fill_Panel
        '
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.Panel6)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.Label3)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.Label1)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.CboMena)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.nm_KoefProdej)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.Label2)
        Me.Add_KurzOchranny_Fill_Panel.Controls.Add(Me.nm_KoefNakup)
        Me.Add_KurzOchranny_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Add_KurzOchranny_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Add_KurzOchranny_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Add_KurzOchranny_Fill_Panel.Name = "Add_KurzOchranny_Fill_Panel"
        Me.Add_KurzOchranny_Fill_Panel.Size = New System.Drawing.Size(364, 147)
        Me.InboxControlStyler1.SetStyleSettings(Me.Add_KurzOchranny_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Add_KurzOchranny_Fill_Panel.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.UltraLabel7)
        Me.Panel6.Controls.Add(Me.BtnStorno)
        Me.Panel6.Controls.Add(Me.BtnOK)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 103)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(364, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel6, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel6.TabIndex = 432
        '
        'UltraLabel7
        '
        Appearance5.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel7.Appearance = Appearance5
        Me.UltraLabel7.BorderStyleOuter = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.UltraLabel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel7.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(364, 1)
        Me.UltraLabel7.TabIndex = 8
        Me.UltraLabel7.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel7.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_KurzOchranny
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(364, 147)
        Me.Controls.Add(Me.Add_KurzOchranny_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_KurzOchranny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Kurz"
        CType(Me.CboMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_KoefProdej, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_KoefNakup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Add_KurzOchranny_Fill_Panel.ResumeLayout(False)
        Me.Add_KurzOchranny_Fill_Panel.PerformLayout()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
