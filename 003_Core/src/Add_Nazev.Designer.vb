<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Nazev
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Sortiment = New Infragistics.Win.Misc.UltraLabel()
        Me.CboSortiment = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkSchvaleny = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboProduktovaPodskupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboProduktovaSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProduktovaPodskupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProduktovaSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtNazev
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.TxtNazev.Appearance = Appearance1
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(197, 78)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(264, 19)
        Me.TxtNazev.TabIndex = 3
        '
        'Label9
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance2
        Me.Label9.Location = New System.Drawing.Point(6, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 16)
        Me.Label9.TabIndex = 272
        Me.Label9.Tag = "<LS:2625#>"
        Me.Label9.Text = "Název :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(391, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:2628#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance3
        Me.BtnOK.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(313, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Tag = "<LS:2627#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Sortiment
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.Sortiment.Appearance = Appearance4
        Me.Sortiment.BackColorInternal = System.Drawing.Color.Transparent
        Me.Sortiment.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sortiment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sortiment.Location = New System.Drawing.Point(4, 56)
        Me.Sortiment.Name = "Sortiment"
        Me.Sortiment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sortiment.Size = New System.Drawing.Size(187, 18)
        Me.Sortiment.TabIndex = 290
        Me.Sortiment.Tag = "<LS:2624#>"
        Me.Sortiment.Text = "Sortiment :"
        '
        'CboSortiment
        '
        Appearance5.BorderColor = System.Drawing.Color.Silver
        Me.CboSortiment.Appearance = Appearance5
        Me.CboSortiment.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CboSortiment.AutoSize = False
        Me.CboSortiment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboSortiment.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.CboSortiment.Location = New System.Drawing.Point(197, 56)
        Me.CboSortiment.Name = "CboSortiment"
        Me.CboSortiment.Size = New System.Drawing.Size(264, 20)
        Me.CboSortiment.TabIndex = 2
        '
        'ChkSchvaleny
        '
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.ChkSchvaleny.Appearance = Appearance6
        Me.ChkSchvaleny.ForeColor = System.Drawing.Color.Crimson
        Me.ChkSchvaleny.Location = New System.Drawing.Point(197, 103)
        Me.ChkSchvaleny.Name = "ChkSchvaleny"
        Me.ChkSchvaleny.Size = New System.Drawing.Size(264, 20)
        Me.ChkSchvaleny.TabIndex = 4
        Me.ChkSchvaleny.Tag = "<LS:2626#>"
        Me.ChkSchvaleny.Text = "Správný (schválený) název"
        '
        'UltraLabel1
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(4, 34)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(187, 18)
        Me.UltraLabel1.TabIndex = 293
        Me.UltraLabel1.Tag = "<LS:2623#>"
        Me.UltraLabel1.Text = "Produktová podskupina :"
        '
        'cboProduktovaPodskupina
        '
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.cboProduktovaPodskupina.Appearance = Appearance8
        Me.cboProduktovaPodskupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboProduktovaPodskupina.AutoSize = False
        Me.cboProduktovaPodskupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProduktovaPodskupina.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.cboProduktovaPodskupina.Location = New System.Drawing.Point(197, 34)
        Me.cboProduktovaPodskupina.Name = "cboProduktovaPodskupina"
        Me.cboProduktovaPodskupina.Size = New System.Drawing.Size(264, 20)
        Me.cboProduktovaPodskupina.TabIndex = 1
        '
        'UltraLabel2
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance9
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(4, 12)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(187, 18)
        Me.UltraLabel2.TabIndex = 295
        Me.UltraLabel2.Tag = "<LS:2622#>"
        Me.UltraLabel2.Text = "Produktová skupina :"
        '
        'cboProduktovaSkupina
        '
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.cboProduktovaSkupina.Appearance = Appearance10
        Me.cboProduktovaSkupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboProduktovaSkupina.AutoSize = False
        Me.cboProduktovaSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProduktovaSkupina.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.cboProduktovaSkupina.Location = New System.Drawing.Point(197, 12)
        Me.cboProduktovaSkupina.Name = "cboProduktovaSkupina"
        Me.cboProduktovaSkupina.Size = New System.Drawing.Size(264, 20)
        Me.cboProduktovaSkupina.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 139)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(473, 44)
        Me.Panel1.TabIndex = 359
        '
        'UltraLabel3
        '
        Appearance11.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(473, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Add_Nazev
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(473, 183)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboProduktovaSkupina)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cboProduktovaPodskupina)
        Me.Controls.Add(Me.ChkSchvaleny)
        Me.Controls.Add(Me.Sortiment)
        Me.Controls.Add(Me.CboSortiment)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Nazev"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Název"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProduktovaPodskupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProduktovaSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Sortiment As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboSortiment As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkSchvaleny As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboProduktovaPodskupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboProduktovaSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
End Class
