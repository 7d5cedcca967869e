Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetBonusovyProgram
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Nastaveni_CDCenik_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMena3 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblHBZ = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHodnotaProZakaznika = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkUseBonusovyProgram = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel29 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel28 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMena2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMena1 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtHodnotaBoduFaktura = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtHodnotaBoduDobropis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Nastaveni_CDCenik_Fill_Panel.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.txtHodnotaProZakaznika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHodnotaBoduFaktura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHodnotaBoduDobropis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Nastaveni_CDCenik_Fill_Panel
        '
        Me.Nastaveni_CDCenik_Fill_Panel.BackColor = System.Drawing.Color.White
        Me.Nastaveni_CDCenik_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
        Me.Nastaveni_CDCenik_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_CDCenik_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_CDCenik_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_CDCenik_Fill_Panel.Name = "Nastaveni_CDCenik_Fill_Panel"
        Me.Nastaveni_CDCenik_Fill_Panel.Padding = New System.Windows.Forms.Padding(15)
        Me.Nastaveni_CDCenik_Fill_Panel.Size = New System.Drawing.Size(730, 420)
        Me.Nastaveni_CDCenik_Fill_Panel.TabIndex = 0
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraGroupBox1.ContentAreaAppearance = Appearance1
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox1.Controls.Add(Me.lblMena3)
        Me.UltraGroupBox1.Controls.Add(Me.LblHBZ)
        Me.UltraGroupBox1.Controls.Add(Me.txtHodnotaProZakaznika)
        Me.UltraGroupBox1.Controls.Add(Me.chkUseBonusovyProgram)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel29)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel28)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox1.Controls.Add(Me.lblMena2)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox1.Controls.Add(Me.lblMena1)
        Me.UltraGroupBox1.Controls.Add(Me.txtHodnotaBoduFaktura)
        Me.UltraGroupBox1.Controls.Add(Me.txtHodnotaBoduDobropis)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraGroupBox1.Location = New System.Drawing.Point(15, 15)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(700, 172)
        Me.UltraGroupBox1.TabIndex = 382
        '
        'UltraLabel4
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance2
        Me.UltraLabel4.Location = New System.Drawing.Point(351, 135)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(90, 21)
        Me.UltraLabel4.TabIndex = 385
        Me.UltraLabel4.Tag = "<LS:3100#>"
        Me.UltraLabel4.Text = "= 1 bod"
        '
        'lblMena3
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblMena3.Appearance = Appearance3
        Me.lblMena3.Location = New System.Drawing.Point(318, 135)
        Me.lblMena3.Name = "lblMena3"
        Me.lblMena3.Size = New System.Drawing.Size(32, 21)
        Me.lblMena3.TabIndex = 384
        Me.lblMena3.Tag = ""
        Me.lblMena3.Text = "----"
        '
        'LblHBZ
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblHBZ.Appearance = Appearance4
        Me.LblHBZ.Location = New System.Drawing.Point(17, 135)
        Me.LblHBZ.Name = "LblHBZ"
        Me.LblHBZ.Size = New System.Drawing.Size(193, 21)
        Me.LblHBZ.TabIndex = 382
        Me.LblHBZ.Tag = "<LS:3099#>"
        Me.LblHBZ.Text = "Hodnota bodu pro zákazníka:"
        '
        'txtHodnotaProZakaznika
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.txtHodnotaProZakaznika.Appearance = Appearance5
        Me.txtHodnotaProZakaznika.Location = New System.Drawing.Point(216, 135)
        Me.txtHodnotaProZakaznika.Name = "txtHodnotaProZakaznika"
        Me.txtHodnotaProZakaznika.Size = New System.Drawing.Size(100, 21)
        Me.txtHodnotaProZakaznika.TabIndex = 383
        '
        'chkUseBonusovyProgram
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.chkUseBonusovyProgram.Appearance = Appearance6
        Me.chkUseBonusovyProgram.BackColor = System.Drawing.Color.Transparent
        Me.chkUseBonusovyProgram.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseBonusovyProgram.Location = New System.Drawing.Point(17, 17)
        Me.chkUseBonusovyProgram.Name = "chkUseBonusovyProgram"
        Me.chkUseBonusovyProgram.Size = New System.Drawing.Size(180, 20)
        Me.chkUseBonusovyProgram.TabIndex = 0
        Me.chkUseBonusovyProgram.Tag = "<LS:1061#>"
        Me.chkUseBonusovyProgram.Text = "Používat bonusový program"
        '
        'UltraLabel29
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel29.Appearance = Appearance7
        Me.UltraLabel29.Location = New System.Drawing.Point(351, 95)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(90, 21)
        Me.UltraLabel29.TabIndex = 381
        Me.UltraLabel29.Tag = "<LS:3100#>"
        Me.UltraLabel29.Text = "= 1 bod"
        '
        'UltraLabel1
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.Location = New System.Drawing.Point(35, 43)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(255, 23)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Tag = "<LS:1062#>"
        Me.UltraLabel1.Text = "Hodnota 1 bodu v základní měně bez DPH  pro : "
        '
        'UltraLabel28
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextVAlignAsString = "Middle"
        Me.UltraLabel28.Appearance = Appearance9
        Me.UltraLabel28.Location = New System.Drawing.Point(351, 72)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(90, 21)
        Me.UltraLabel28.TabIndex = 380
        Me.UltraLabel28.Tag = "<LS:3100#>"
        Me.UltraLabel28.Text = "= 1 bod"
        '
        'UltraLabel2
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance10
        Me.UltraLabel2.Location = New System.Drawing.Point(17, 72)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(193, 21)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Tag = "<LS:1063#>"
        Me.UltraLabel2.Text = "Faktura / Paragon (prodej zboží ) :"
        '
        'lblMena2
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.TextHAlignAsString = "Left"
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblMena2.Appearance = Appearance11
        Me.lblMena2.Location = New System.Drawing.Point(318, 95)
        Me.lblMena2.Name = "lblMena2"
        Me.lblMena2.Size = New System.Drawing.Size(32, 21)
        Me.lblMena2.TabIndex = 379
        Me.lblMena2.Tag = ""
        Me.lblMena2.Text = "----"
        '
        'UltraLabel3
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance12
        Me.UltraLabel3.Location = New System.Drawing.Point(17, 95)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(193, 21)
        Me.UltraLabel3.TabIndex = 3
        Me.UltraLabel3.Tag = "<LS:1064#>"
        Me.UltraLabel3.Text = "Dobropis (vrácení zboží ) :"
        '
        'lblMena1
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.TextHAlignAsString = "Left"
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblMena1.Appearance = Appearance13
        Me.lblMena1.Location = New System.Drawing.Point(318, 72)
        Me.lblMena1.Name = "lblMena1"
        Me.lblMena1.Size = New System.Drawing.Size(32, 21)
        Me.lblMena1.TabIndex = 378
        Me.lblMena1.Tag = ""
        Me.lblMena1.Text = "----"
        '
        'txtHodnotaBoduFaktura
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.txtHodnotaBoduFaktura.Appearance = Appearance14
        Me.txtHodnotaBoduFaktura.Location = New System.Drawing.Point(216, 72)
        Me.txtHodnotaBoduFaktura.Name = "txtHodnotaBoduFaktura"
        Me.txtHodnotaBoduFaktura.Size = New System.Drawing.Size(100, 21)
        Me.txtHodnotaBoduFaktura.TabIndex = 4
        '
        'txtHodnotaBoduDobropis
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.txtHodnotaBoduDobropis.Appearance = Appearance15
        Me.txtHodnotaBoduDobropis.Location = New System.Drawing.Point(216, 95)
        Me.txtHodnotaBoduDobropis.Name = "txtHodnotaBoduDobropis"
        Me.txtHodnotaBoduDobropis.Size = New System.Drawing.Size(100, 21)
        Me.txtHodnotaBoduDobropis.TabIndex = 5
        '
        'sctlSetBonusovyProgram
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Nastaveni_CDCenik_Fill_Panel)
        Me.Name = "sctlSetBonusovyProgram"
        Me.Size = New System.Drawing.Size(730, 420)
        Me.Nastaveni_CDCenik_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.txtHodnotaProZakaznika, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHodnotaBoduFaktura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHodnotaBoduDobropis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkUseBonusovyProgram As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtHodnotaBoduDobropis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtHodnotaBoduFaktura As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel29 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel28 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMena3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblHBZ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtHodnotaProZakaznika As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Nastaveni_CDCenik_Fill_Panel As System.Windows.Forms.Panel

End Class
End Namespace
