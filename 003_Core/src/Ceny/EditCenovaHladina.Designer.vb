Namespace Ceny
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EditCenovaHladina
    Inherits System.Windows.Forms.Form

    Friend WithEvents nm_Rabat As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtHladina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents InfoLabel1 As Core.InfoLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkReferencni As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCiselnikMJ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Button1 As Infragistics.Win.Misc.UltraButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditCenovaHladina))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Button1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnCiselnikMJ = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.nm_Rabat = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtHladina = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.InfoLabel1 = New Core.InfoLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkReferencni = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.nm_Rabat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHladina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkReferencni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.Button1.Appearance = Appearance1
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(86, 292)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 19)
        Me.Button1.TabIndex = 107
        Me.Button1.TabStop = False
        Me.Button1.Visible = False
        '
        'btnCiselnikMJ
        '
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.btnCiselnikMJ.Appearance = Appearance2
        Me.btnCiselnikMJ.ForeColor = System.Drawing.Color.Black
        Me.btnCiselnikMJ.Location = New System.Drawing.Point(86, 272)
        Me.btnCiselnikMJ.Name = "btnCiselnikMJ"
        Me.btnCiselnikMJ.Size = New System.Drawing.Size(21, 19)
        Me.btnCiselnikMJ.TabIndex = 105
        Me.btnCiselnikMJ.TabStop = False
        Me.btnCiselnikMJ.Visible = False
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance3
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(337, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Tag = "<LS:18#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(415, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 3
        Me.BtnStorno.Tag = "<LS:19#>"
        Me.BtnStorno.Text = "Storno"
        '
        'nm_Rabat
        '
        Me.nm_Rabat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nm_Rabat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.nm_Rabat.FormatString = "## ### ##0.00"
        Me.nm_Rabat.Location = New System.Drawing.Point(191, 59)
        Me.nm_Rabat.MaskInput = "nnnnnnnn.nn"
        Me.nm_Rabat.Name = "nm_Rabat"
        Me.nm_Rabat.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rabat.Size = New System.Drawing.Size(84, 19)
        Me.nm_Rabat.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_Rabat.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance4
        Me.Label5.Location = New System.Drawing.Point(29, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 18)
        Me.Label5.TabIndex = 108
        Me.Label5.Tag = "<LS:17#>"
        Me.Label5.Text = "Rabat z pultové ceny (%) :"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance5
        Me.Label1.Location = New System.Drawing.Point(26, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 18)
        Me.Label1.TabIndex = 110
        Me.Label1.Tag = "<LS:16#>"
        Me.Label1.Text = "Název cenové hladiny :"
        '
        'TxtHladina
        '
        Me.TxtHladina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtHladina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.TxtHladina.Location = New System.Drawing.Point(191, 37)
        Me.TxtHladina.MaxLength = 100
        Me.TxtHladina.Name = "TxtHladina"
        Me.TxtHladina.Size = New System.Drawing.Size(269, 19)
        Me.TxtHladina.TabIndex = 0
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.InfoLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoLabel1.InfoKey = ""
        Me.InfoLabel1.InfoType = Core.InfoLabel.InfoLabelType.INFO
        Me.InfoLabel1.Location = New System.Drawing.Point(0, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(496, 22)
        Me.InfoLabel1.TabIndex = 112
        Me.InfoLabel1.UnlockButton = False
        Me.InfoLabel1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 44)
        Me.Panel1.TabIndex = 363
        '
        'UltraLabel2
        '
        Appearance9.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance9.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalReverseExtended
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(496, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkReferencni
        '
        Me.chkReferencni.Location = New System.Drawing.Point(191, 88)
        Me.chkReferencni.Name = "chkReferencni"
        Me.chkReferencni.Size = New System.Drawing.Size(269, 21)
        Me.chkReferencni.TabIndex = 364
        Me.chkReferencni.Text = "Referenční hladina"
        '
        'EditCenovaHladina
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(496, 159)
        Me.Controls.Add(Me.chkReferencni)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.InfoLabel1)
        Me.Controls.Add(Me.TxtHladina)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nm_Rabat)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCiselnikMJ)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditCenovaHladina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Globální cenová hladina"
        CType(Me.nm_Rabat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHladina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkReferencni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
