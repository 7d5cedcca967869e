<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addSezona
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
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.nmFromMesic = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.nmFromDen = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.nmToDen = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.nmToMesic = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.nmFromMesic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmFromDen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmToDen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmToMesic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel3
        '
        Appearance10.TextHAlignAsString = "Right"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance10
        Me.UltraLabel3.Location = New System.Drawing.Point(13, 34)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 19)
        Me.UltraLabel3.TabIndex = 478
        Me.UltraLabel3.Tag = ""
        Me.UltraLabel3.Text = "Popis:"
        '
        'txtPopis
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.txtPopis.Appearance = Appearance4
        Me.txtPopis.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtPopis.Location = New System.Drawing.Point(123, 34)
        Me.txtPopis.MaxLength = 50
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(265, 72)
        Me.txtPopis.TabIndex = 1
        '
        'UltraLabel1
        '
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(104, 19)
        Me.UltraLabel1.TabIndex = 477
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "Název:"
        '
        'TxtNazev
        '
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.TxtNazev.Appearance = Appearance5
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(123, 12)
        Me.TxtNazev.MaxLength = 25
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(265, 19)
        Me.TxtNazev.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 178)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(410, 44)
        Me.Panel1.TabIndex = 6
        '
        'UltraLabel2
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(410, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(326, 9)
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
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(248, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:344#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label4
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance7
        Me.Label4.Location = New System.Drawing.Point(68, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 18)
        Me.Label4.TabIndex = 476
        Me.Label4.Tag = ""
        Me.Label4.Text = "Od:"
        '
        'nmFromMesic
        '
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.nmFromMesic.Appearance = Appearance8
        Me.nmFromMesic.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFromMesic.FormatString = "#00"
        Me.nmFromMesic.Location = New System.Drawing.Point(122, 139)
        Me.nmFromMesic.MaskInput = "nn"
        Me.nmFromMesic.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nmFromMesic.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmFromMesic.Name = "nmFromMesic"
        Me.nmFromMesic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmFromMesic.Size = New System.Drawing.Size(54, 19)
        Me.nmFromMesic.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmFromMesic.SpinIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmFromMesic.TabIndex = 2
        '
        'nmFromDen
        '
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.nmFromDen.Appearance = Appearance9
        Me.nmFromDen.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmFromDen.FormatString = "#00"
        Me.nmFromDen.Location = New System.Drawing.Point(179, 139)
        Me.nmFromDen.MaskInput = "nn"
        Me.nmFromDen.MaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nmFromDen.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmFromDen.Name = "nmFromDen"
        Me.nmFromDen.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmFromDen.Size = New System.Drawing.Size(54, 19)
        Me.nmFromDen.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmFromDen.SpinIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmFromDen.TabIndex = 3
        '
        'nmToDen
        '
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.nmToDen.Appearance = Appearance11
        Me.nmToDen.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmToDen.FormatString = "#00"
        Me.nmToDen.Location = New System.Drawing.Point(333, 139)
        Me.nmToDen.MaskInput = "nn"
        Me.nmToDen.MaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nmToDen.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmToDen.Name = "nmToDen"
        Me.nmToDen.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmToDen.Size = New System.Drawing.Size(54, 19)
        Me.nmToDen.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmToDen.SpinIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmToDen.TabIndex = 5
        '
        'UltraLabel5
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel5.Appearance = Appearance6
        Me.UltraLabel5.Location = New System.Drawing.Point(239, 141)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(31, 18)
        Me.UltraLabel5.TabIndex = 482
        Me.UltraLabel5.Tag = ""
        Me.UltraLabel5.Text = "do:"
        '
        'nmToMesic
        '
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.nmToMesic.Appearance = Appearance12
        Me.nmToMesic.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmToMesic.FormatString = "#00"
        Me.nmToMesic.Location = New System.Drawing.Point(276, 139)
        Me.nmToMesic.MaskInput = "nn"
        Me.nmToMesic.MaxValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nmToMesic.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nmToMesic.Name = "nmToMesic"
        Me.nmToMesic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmToMesic.Size = New System.Drawing.Size(54, 19)
        Me.nmToMesic.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.nmToMesic.SpinIncrement = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmToMesic.TabIndex = 4
        '
        'UltraLabel4
        '
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance13
        Me.UltraLabel4.Location = New System.Drawing.Point(122, 120)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(54, 16)
        Me.UltraLabel4.TabIndex = 484
        Me.UltraLabel4.Tag = ""
        Me.UltraLabel4.Text = "M"
        '
        'UltraLabel6
        '
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance14
        Me.UltraLabel6.Location = New System.Drawing.Point(179, 120)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(54, 16)
        Me.UltraLabel6.TabIndex = 485
        Me.UltraLabel6.Tag = ""
        Me.UltraLabel6.Text = "D"
        '
        'UltraLabel7
        '
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance15
        Me.UltraLabel7.Location = New System.Drawing.Point(333, 120)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(54, 16)
        Me.UltraLabel7.TabIndex = 487
        Me.UltraLabel7.Tag = ""
        Me.UltraLabel7.Text = "D"
        '
        'UltraLabel8
        '
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = Appearance16
        Me.UltraLabel8.Location = New System.Drawing.Point(276, 120)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(54, 16)
        Me.UltraLabel8.TabIndex = 486
        Me.UltraLabel8.Tag = ""
        Me.UltraLabel8.Text = "M"
        '
        'addSezona
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(410, 222)
        Me.Controls.Add(Me.UltraLabel7)
        Me.Controls.Add(Me.UltraLabel8)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.nmToDen)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.nmToMesic)
        Me.Controls.Add(Me.nmFromDen)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtPopis)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nmFromMesic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "addSezona"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sezóna"
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.nmFromMesic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmFromDen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmToDen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmToMesic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmFromMesic As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nmFromDen As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nmToDen As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmToMesic As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
End Class
