<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Polozka_Minicross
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

    Friend WithEvents ChkOkCon As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtCiziNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtCiziKod As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtZnacka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CtlProductGroup1 As Global.Core.ctlProductGroup
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ChkOkCon = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtCiziNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtCiziKod = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.txtZnacka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.CtlProductGroup1 = New Global.Core.ctlProductGroup
        CType(Me.ChkOkCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCiziNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCiziKod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.txtZnacka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChkOkCon
        '
        Me.ChkOkCon.Location = New System.Drawing.Point(138, 128)
        Me.ChkOkCon.Name = "ChkOkCon"
        Me.ChkOkCon.Size = New System.Drawing.Size(250, 16)
        Me.ChkOkCon.TabIndex = 4
        Me.ChkOkCon.Tag = "<LS:2328#>"
        Me.ChkOkCon.Text = "Toto spojení používat v objednávkách"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Location = New System.Drawing.Point(10, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 16)
        Me.Label2.TabIndex = 274
        Me.Label2.Tag = "<LS:2327#>"
        Me.Label2.Text = "Vlastní číslo (produkt) :"
        '
        'TxtCiziNazev
        '
        Me.TxtCiziNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtCiziNazev.Location = New System.Drawing.Point(138, 42)
        Me.TxtCiziNazev.Name = "TxtCiziNazev"
        Me.TxtCiziNazev.Size = New System.Drawing.Size(394, 19)
        Me.TxtCiziNazev.TabIndex = 2
        '
        'Label1
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance3
        Me.Label1.Location = New System.Drawing.Point(10, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 16)
        Me.Label1.TabIndex = 272
        Me.Label1.Tag = "<LS:2326#>"
        Me.Label1.Text = "Cizí název :"
        '
        'TxtCiziKod
        '
        Me.TxtCiziKod.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtCiziKod.Location = New System.Drawing.Point(138, 20)
        Me.TxtCiziKod.Name = "TxtCiziKod"
        Me.TxtCiziKod.Size = New System.Drawing.Size(113, 19)
        Me.TxtCiziKod.TabIndex = 0
        '
        'Label9
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance2
        Me.Label9.Location = New System.Drawing.Point(8, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 16)
        Me.Label9.TabIndex = 270
        Me.Label9.Tag = "<LS:2325#>"
        Me.Label9.Text = "Cizí kód  :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(464, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 6
        Me.BtnStorno.Tag = "<LS:2330#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance5
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(386, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 5
        Me.BtnOK.Tag = "<LS:2329#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 182)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 44)
        Me.Panel1.TabIndex = 372
        '
        'UltraLabel2
        '
        Appearance6.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance6.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance6.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel2.Appearance = Appearance6
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(544, 1)
        Me.UltraLabel2.TabIndex = 8
        Me.UltraLabel2.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel2.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtZnacka
        '
        Me.txtZnacka.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.txtZnacka.Location = New System.Drawing.Point(359, 20)
        Me.txtZnacka.Name = "txtZnacka"
        Me.txtZnacka.Size = New System.Drawing.Size(173, 19)
        Me.txtZnacka.TabIndex = 1
        '
        'UltraLabel1
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.Location = New System.Drawing.Point(257, 20)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(96, 16)
        Me.UltraLabel1.TabIndex = 374
        Me.UltraLabel1.Tag = "<LS:2952#>"
        Me.UltraLabel1.Text = "Značka:"
        '
        'CtlProductGroup1
        '
        Me.CtlProductGroup1.BackColor = System.Drawing.Color.Transparent
        Me.CtlProductGroup1.GetPodprodukt = False
        Me.CtlProductGroup1.IDDodavatel = -1
        Me.CtlProductGroup1.IDPodprodukt = -1
        Me.CtlProductGroup1.IDSklad = -1
        Me.CtlProductGroup1.IDSkupina = -1
        Me.CtlProductGroup1.isReadOnly = False
        Me.CtlProductGroup1.Location = New System.Drawing.Point(138, 65)
        Me.CtlProductGroup1.MinimumSize = New System.Drawing.Size(0, 55)
        Me.CtlProductGroup1.Name = "CtlProductGroup1"
        Me.CtlProductGroup1.Size = New System.Drawing.Size(394, 55)
        Me.CtlProductGroup1.TabIndex = 3
        Me.CtlProductGroup1.ViewAddButton = True
        Me.CtlProductGroup1.ViewEditButton = True
        Me.CtlProductGroup1.ViewFindButton = True
        '
        'Add_Polozka_Minicross
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(544, 226)
        Me.Controls.Add(Me.CtlProductGroup1)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.txtZnacka)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ChkOkCon)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCiziNazev)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCiziKod)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_Polozka_Minicross"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Položka minicrossu"
        CType(Me.ChkOkCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCiziNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCiziKod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtZnacka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
