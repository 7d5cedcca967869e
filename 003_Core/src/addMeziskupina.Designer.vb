<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addMeziskupina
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
        Dim Appearance259 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance256 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance258 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance257 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance260 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance261 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance255 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance254 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.nm_Rabat_Procenta = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel1.SuspendLayout()
        CType(Me.nm_Rabat_Procenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(443, 44)
        Me.Panel1.TabIndex = 3
        '
        'UltraLabel2
        '
        Appearance259.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance259.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance259.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraLabel2.Appearance = Appearance259
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(443, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = Infragistics.Win.TextRenderingMode.ClearTypeGridFit
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(359, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:345#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance256.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnOK.Appearance = Appearance256
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(281, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:344#>"
        Me.BtnOK.Text = "Uložit"
        '
        'nm_Rabat_Procenta
        '
        Appearance258.BorderColor = System.Drawing.Color.Silver
        Me.nm_Rabat_Procenta.Appearance = Appearance258
        Me.nm_Rabat_Procenta.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nm_Rabat_Procenta.FormatString = "####0.00"
        Me.nm_Rabat_Procenta.Location = New System.Drawing.Point(195, 120)
        Me.nm_Rabat_Procenta.MaskInput = "nnnn.nn"
        Me.nm_Rabat_Procenta.MaxValue = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nm_Rabat_Procenta.MinValue = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.nm_Rabat_Procenta.Name = "nm_Rabat_Procenta"
        Me.nm_Rabat_Procenta.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rabat_Procenta.Size = New System.Drawing.Size(88, 19)
        Me.nm_Rabat_Procenta.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nm_Rabat_Procenta.SpinIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nm_Rabat_Procenta.TabIndex = 2
        '
        'Label4
        '
        Appearance257.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance257
        Me.Label4.Location = New System.Drawing.Point(18, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(171, 18)
        Me.Label4.TabIndex = 368
        Me.Label4.Tag = ""
        Me.Label4.Text = "Dodatečný rabat (%):"
        '
        'UltraLabel1
        '
        Appearance261.TextHAlignAsString = "Right"
        Appearance261.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance261
        Me.UltraLabel1.Location = New System.Drawing.Point(18, 23)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(171, 19)
        Me.UltraLabel1.TabIndex = 469
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Název meziskupiny:"
        '
        'TxtNazev
        '
        Appearance255.BorderColor = System.Drawing.Color.Silver
        Me.TxtNazev.Appearance = Appearance255
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(195, 23)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(234, 19)
        Me.TxtNazev.TabIndex = 0
        '
        'UltraLabel3
        '
        Appearance254.TextHAlignAsString = "Right"
        Appearance254.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance254
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 45)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(171, 19)
        Me.UltraLabel3.TabIndex = 471
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "Popis:"
        '
        'txtPopis
        '
        Appearance260.BorderColor = System.Drawing.Color.Silver
        Me.txtPopis.Appearance = Appearance260
        Me.txtPopis.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPopis.Location = New System.Drawing.Point(195, 45)
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(234, 72)
        Me.txtPopis.TabIndex = 1
        '
        'addMeziskupina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(443, 210)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtPopis)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.nm_Rabat_Procenta)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "addMeziskupina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "addMeziskupina"
        Me.Panel1.ResumeLayout(False)
        CType(Me.nm_Rabat_Procenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nm_Rabat_Procenta As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
