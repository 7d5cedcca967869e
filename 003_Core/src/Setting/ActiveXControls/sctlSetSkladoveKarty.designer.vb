Namespace Setting.ActiveXControls
Partial Class sctlSetSkladoveKarty
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label30 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_Min_SkladKarta As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label31 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptBezPozice As System.Windows.Forms.RadioButton
    Friend WithEvents OptZakladniPozice As System.Windows.Forms.RadioButton
    Friend WithEvents OptZjednodusenaPozice As System.Windows.Forms.RadioButton
    Friend WithEvents BtnAktualizovatPozice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents optPrioritaMinMaxKarta As System.Windows.Forms.RadioButton
    Friend WithEvents optPrioritaMinMaxSkupina As System.Windows.Forms.RadioButton
    Friend WithEvents optPrioritaMinMaxBez As System.Windows.Forms.RadioButton
    Friend WithEvents nm_Max_SkladKarta As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label30 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Min_SkladKarta = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label31 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Max_SkladKarta = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.OptBezPozice = New System.Windows.Forms.RadioButton()
        Me.OptZakladniPozice = New System.Windows.Forms.RadioButton()
        Me.OptZjednodusenaPozice = New System.Windows.Forms.RadioButton()
        Me.BtnAktualizovatPozice = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.optPrioritaMinMaxBez = New System.Windows.Forms.RadioButton()
        Me.optPrioritaMinMaxKarta = New System.Windows.Forms.RadioButton()
        Me.optPrioritaMinMaxSkupina = New System.Windows.Forms.RadioButton()
        CType(Me.nm_Min_SkladKarta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Max_SkladKarta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label30.Appearance = Appearance2
        Me.Label30.Location = New System.Drawing.Point(6, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(238, 18)
        Me.Label30.TabIndex = 222
        Me.Label30.Tag = "<LS:1781#>"
        Me.Label30.Text = "Minimum v nové skladové kartě :"
        '
        'nm_Min_SkladKarta
        '
        Me.nm_Min_SkladKarta.AutoSize = False
        Me.nm_Min_SkladKarta.FormatString = "##0"
        Me.nm_Min_SkladKarta.Location = New System.Drawing.Point(246, 3)
        Me.nm_Min_SkladKarta.MaskInput = "nnn"
        Me.nm_Min_SkladKarta.Name = "nm_Min_SkladKarta"
        Me.nm_Min_SkladKarta.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Min_SkladKarta.Size = New System.Drawing.Size(60, 20)
        Me.nm_Min_SkladKarta.TabIndex = 221
        Me.nm_Min_SkladKarta.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label31
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label31.Appearance = Appearance1
        Me.Label31.Location = New System.Drawing.Point(6, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(238, 18)
        Me.Label31.TabIndex = 224
        Me.Label31.Tag = "<LS:1782#>"
        Me.Label31.Text = "Maximum v nové skladové kartě :"
        '
        'nm_Max_SkladKarta
        '
        Me.nm_Max_SkladKarta.AutoSize = False
        Me.nm_Max_SkladKarta.FormatString = "##0"
        Me.nm_Max_SkladKarta.Location = New System.Drawing.Point(246, 25)
        Me.nm_Max_SkladKarta.MaskInput = "nnn"
        Me.nm_Max_SkladKarta.Name = "nm_Max_SkladKarta"
        Me.nm_Max_SkladKarta.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Max_SkladKarta.Size = New System.Drawing.Size(60, 20)
        Me.nm_Max_SkladKarta.TabIndex = 223
        Me.nm_Max_SkladKarta.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'OptBezPozice
        '
        Me.OptBezPozice.Location = New System.Drawing.Point(246, 66)
        Me.OptBezPozice.Name = "OptBezPozice"
        Me.OptBezPozice.Size = New System.Drawing.Size(240, 23)
        Me.OptBezPozice.TabIndex = 225
        Me.OptBezPozice.TabStop = True
        Me.OptBezPozice.Tag = "<LS:1783#>"
        Me.OptBezPozice.Text = "Bez umístění ve skladu"
        Me.OptBezPozice.UseVisualStyleBackColor = True
        '
        'OptZakladniPozice
        '
        Me.OptZakladniPozice.Location = New System.Drawing.Point(246, 95)
        Me.OptZakladniPozice.Name = "OptZakladniPozice"
        Me.OptZakladniPozice.Size = New System.Drawing.Size(240, 23)
        Me.OptZakladniPozice.TabIndex = 226
        Me.OptZakladniPozice.TabStop = True
        Me.OptZakladniPozice.Tag = "<LS:1784#>"
        Me.OptZakladniPozice.Text = "Základní umístění ve skladu"
        Me.OptZakladniPozice.UseVisualStyleBackColor = True
        '
        'OptZjednodusenaPozice
        '
        Me.OptZjednodusenaPozice.Location = New System.Drawing.Point(246, 124)
        Me.OptZjednodusenaPozice.Name = "OptZjednodusenaPozice"
        Me.OptZjednodusenaPozice.Size = New System.Drawing.Size(240, 23)
        Me.OptZjednodusenaPozice.TabIndex = 227
        Me.OptZjednodusenaPozice.TabStop = True
        Me.OptZjednodusenaPozice.Tag = "<LS:1785#>"
        Me.OptZjednodusenaPozice.Text = "Zjednodušené umístění ve skladu"
        Me.OptZjednodusenaPozice.UseVisualStyleBackColor = True
        '
        'BtnAktualizovatPozice
        '
        Me.BtnAktualizovatPozice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAktualizovatPozice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAktualizovatPozice.Location = New System.Drawing.Point(246, 153)
        Me.BtnAktualizovatPozice.Name = "BtnAktualizovatPozice"
        Me.BtnAktualizovatPozice.ShowOutline = False
        Me.BtnAktualizovatPozice.Size = New System.Drawing.Size(210, 25)
        Me.BtnAktualizovatPozice.TabIndex = 362
        Me.BtnAktualizovatPozice.Tag = "<LS:1786#>"
        Me.BtnAktualizovatPozice.Text = "Aktualizace zjednodušeného umístění"
        Me.BtnAktualizovatPozice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.optPrioritaMinMaxBez)
        Me.UltraGroupBox1.Controls.Add(Me.optPrioritaMinMaxKarta)
        Me.UltraGroupBox1.Controls.Add(Me.optPrioritaMinMaxSkupina)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(231, 184)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(316, 108)
        Me.UltraGroupBox1.TabIndex = 363
        Me.UltraGroupBox1.Text = "Nastavení priority omezení (min./max.) pro skladové karty"
        '
        'optPrioritaMinMaxBez
        '
        Me.optPrioritaMinMaxBez.Location = New System.Drawing.Point(15, 77)
        Me.optPrioritaMinMaxBez.Name = "optPrioritaMinMaxBez"
        Me.optPrioritaMinMaxBez.Size = New System.Drawing.Size(240, 23)
        Me.optPrioritaMinMaxBez.TabIndex = 366
        Me.optPrioritaMinMaxBez.TabStop = True
        Me.optPrioritaMinMaxBez.Tag = Nothing
        Me.optPrioritaMinMaxBez.Text = "Bez priority"
        Me.optPrioritaMinMaxBez.UseVisualStyleBackColor = True
        '
        'optPrioritaMinMaxKarta
        '
        Me.optPrioritaMinMaxKarta.Location = New System.Drawing.Point(14, 48)
        Me.optPrioritaMinMaxKarta.Name = "optPrioritaMinMaxKarta"
        Me.optPrioritaMinMaxKarta.Size = New System.Drawing.Size(240, 23)
        Me.optPrioritaMinMaxKarta.TabIndex = 365
        Me.optPrioritaMinMaxKarta.TabStop = True
        Me.optPrioritaMinMaxKarta.Tag = Nothing
        Me.optPrioritaMinMaxKarta.Text = "Prioritu má skladová karta"
        Me.optPrioritaMinMaxKarta.UseVisualStyleBackColor = True
        '
        'optPrioritaMinMaxSkupina
        '
        Me.optPrioritaMinMaxSkupina.Location = New System.Drawing.Point(14, 19)
        Me.optPrioritaMinMaxSkupina.Name = "optPrioritaMinMaxSkupina"
        Me.optPrioritaMinMaxSkupina.Size = New System.Drawing.Size(240, 23)
        Me.optPrioritaMinMaxSkupina.TabIndex = 364
        Me.optPrioritaMinMaxSkupina.TabStop = True
        Me.optPrioritaMinMaxSkupina.Tag = Nothing
        Me.optPrioritaMinMaxSkupina.Text = "Prioritu má skupinová karta "
        Me.optPrioritaMinMaxSkupina.UseVisualStyleBackColor = True
        '
        'sctlSetSkladoveKarty
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.BtnAktualizovatPozice)
        Me.Controls.Add(Me.OptZjednodusenaPozice)
        Me.Controls.Add(Me.OptZakladniPozice)
        Me.Controls.Add(Me.OptBezPozice)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.nm_Min_SkladKarta)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.nm_Max_SkladKarta)
        Me.Name = "sctlSetSkladoveKarty"
        Me.Size = New System.Drawing.Size(570, 372)
        CType(Me.nm_Min_SkladKarta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Max_SkladKarta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
