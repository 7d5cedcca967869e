<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetZarazeni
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboProduktovaSkupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboProduktovaPodskupina = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Sortiment = New Infragistics.Win.Misc.UltraLabel()
        Me.CboSortiment = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkPrepocetPultCen = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPrepocetProdejnichCen = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Panel1.SuspendLayout()
        CType(Me.cboProduktovaSkupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProduktovaPodskupina, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(481, 44)
        Me.Panel1.TabIndex = 360
        '
        'UltraLabel3
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(481, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.Default
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(399, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:2718#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance5
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(321, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Tag = "<LS:2717#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraLabel2
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(187, 18)
        Me.UltraLabel2.TabIndex = 366
        Me.UltraLabel2.Tag = "<LS:2712#>"
        Me.UltraLabel2.Text = "Produktová skupina :"
        '
        'cboProduktovaSkupina
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.cboProduktovaSkupina.Appearance = Appearance4
        Me.cboProduktovaSkupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboProduktovaSkupina.AutoSize = False
        Me.cboProduktovaSkupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProduktovaSkupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.cboProduktovaSkupina.Location = New System.Drawing.Point(205, 12)
        Me.cboProduktovaSkupina.Name = "cboProduktovaSkupina"
        Me.cboProduktovaSkupina.Size = New System.Drawing.Size(264, 20)
        Me.cboProduktovaSkupina.TabIndex = 361
        '
        'UltraLabel1
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance3
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 34)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(187, 18)
        Me.UltraLabel1.TabIndex = 365
        Me.UltraLabel1.Tag = "<LS:2713#>"
        Me.UltraLabel1.Text = "Produktová podskupina :"
        '
        'cboProduktovaPodskupina
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.cboProduktovaPodskupina.Appearance = Appearance1
        Me.cboProduktovaPodskupina.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboProduktovaPodskupina.AutoSize = False
        Me.cboProduktovaPodskupina.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProduktovaPodskupina.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.cboProduktovaPodskupina.Location = New System.Drawing.Point(205, 34)
        Me.cboProduktovaPodskupina.Name = "cboProduktovaPodskupina"
        Me.cboProduktovaPodskupina.Size = New System.Drawing.Size(264, 20)
        Me.cboProduktovaPodskupina.TabIndex = 362
        '
        'Sortiment
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Sortiment.Appearance = Appearance7
        Me.Sortiment.BackColorInternal = System.Drawing.Color.Transparent
        Me.Sortiment.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sortiment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sortiment.Location = New System.Drawing.Point(12, 56)
        Me.Sortiment.Name = "Sortiment"
        Me.Sortiment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sortiment.Size = New System.Drawing.Size(187, 18)
        Me.Sortiment.TabIndex = 364
        Me.Sortiment.Tag = "<LS:2714#>"
        Me.Sortiment.Text = "Sortiment :"
        '
        'CboSortiment
        '
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.CboSortiment.Appearance = Appearance8
        Me.CboSortiment.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.CboSortiment.AutoSize = False
        Me.CboSortiment.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboSortiment.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.CboSortiment.Location = New System.Drawing.Point(205, 56)
        Me.CboSortiment.Name = "CboSortiment"
        Me.CboSortiment.Size = New System.Drawing.Size(264, 20)
        Me.CboSortiment.TabIndex = 363
        '
        'ChkPrepocetPultCen
        '
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.ChkPrepocetPultCen.Appearance = Appearance9
        Me.ChkPrepocetPultCen.ForeColor = System.Drawing.Color.Crimson
        Me.ChkPrepocetPultCen.Location = New System.Drawing.Point(205, 82)
        Me.ChkPrepocetPultCen.Name = "ChkPrepocetPultCen"
        Me.ChkPrepocetPultCen.Size = New System.Drawing.Size(264, 20)
        Me.ChkPrepocetPultCen.TabIndex = 367
        Me.ChkPrepocetPultCen.Tag = "<LS:2715#>"
        Me.ChkPrepocetPultCen.Text = "Přepočítat pultovou cenu (MOC)"
        '
        'chkPrepocetProdejnichCen
        '
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.chkPrepocetProdejnichCen.Appearance = Appearance10
        Me.chkPrepocetProdejnichCen.ForeColor = System.Drawing.Color.Crimson
        Me.chkPrepocetProdejnichCen.Location = New System.Drawing.Point(205, 108)
        Me.chkPrepocetProdejnichCen.Name = "chkPrepocetProdejnichCen"
        Me.chkPrepocetProdejnichCen.Size = New System.Drawing.Size(264, 20)
        Me.chkPrepocetProdejnichCen.TabIndex = 368
        Me.chkPrepocetProdejnichCen.Tag = "<LS:2716#>"
        Me.chkPrepocetProdejnichCen.Text = "Přepočítat prodejní ceny (cenové hladiny)"
        '
        'GetZarazeni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(481, 181)
        Me.Controls.Add(Me.chkPrepocetProdejnichCen)
        Me.Controls.Add(Me.ChkPrepocetPultCen)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboProduktovaSkupina)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cboProduktovaPodskupina)
        Me.Controls.Add(Me.Sortiment)
        Me.Controls.Add(Me.CboSortiment)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GetZarazeni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Umístění ve struktuře skladu"
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboProduktovaSkupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProduktovaPodskupina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboSortiment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboProduktovaSkupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents cboProduktovaPodskupina As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents Sortiment As Infragistics.Win.Misc.UltraLabel
    Public WithEvents CboSortiment As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChkPrepocetPultCen As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrepocetProdejnichCen As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
