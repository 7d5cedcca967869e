Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_AutomatickaPolozka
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCiselnikMJ As Infragistics.Win.Misc.UltraButton
    Public WithEvents cboDoprava As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Button1 As Infragistics.Win.Misc.UltraButton
    Public WithEvents CboStat As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents nm_CastkaOd As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_CastkaDo As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Opt_Neuctovat As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Uctovat_Sleva As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Uctovat_Jinacena As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_Uctovat_Normal As System.Windows.Forms.RadioButton
    Friend WithEvents nm_Sleva As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents nm_PevnaCena As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_CenazKarty As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents CboProdukt As Infragistics.Win.UltraWinEditors.UltraComboEditor
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_AutomatickaPolozka))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nm_CastkaDo = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel
        Me.nm_CastkaOd = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.CboStat = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboDoprava = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel
        Me.Button1 = New Infragistics.Win.Misc.UltraButton
        Me.btnCiselnikMJ = New Infragistics.Win.Misc.UltraButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.nm_CenazKarty = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Opt_Neuctovat = New System.Windows.Forms.RadioButton
        Me.nm_Sleva = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Opt_Uctovat_Sleva = New System.Windows.Forms.RadioButton
        Me.nm_PevnaCena = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Opt_Uctovat_Jinacena = New System.Windows.Forms.RadioButton
        Me.Opt_Uctovat_Normal = New System.Windows.Forms.RadioButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.CboProdukt = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.GroupBox2.SuspendLayout()
        CType(Me.nm_CastkaDo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDoprava, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nm_CenazKarty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Sleva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_PevnaCena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboProdukt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nm_CastkaDo)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.nm_CastkaOd)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.CboStat)
        Me.GroupBox2.Controls.Add(Me.cboDoprava)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(372, 86)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "<LS:1235#>"
        Me.GroupBox2.Text = "Podmínky automatického přidání"
        '
        'nm_CastkaDo
        '
        Me.nm_CastkaDo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nm_CastkaDo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_CastkaDo.FormatString = "## ### ##0.00"
        Me.nm_CastkaDo.Location = New System.Drawing.Point(284, 60)
        Me.nm_CastkaDo.MaskInput = "nnnnnnnn.nn"
        Me.nm_CastkaDo.Name = "nm_CastkaDo"
        Me.nm_CastkaDo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_CastkaDo.Size = New System.Drawing.Size(80, 19)
        Me.nm_CastkaDo.TabIndex = 113
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.TextHAlignAsString = "Right"
        Me.Label3.Appearance = Appearance6
        Me.Label3.Location = New System.Drawing.Point(252, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 16)
        Me.Label3.TabIndex = 112
        Me.Label3.Tag = "<LS:1239#>"
        Me.Label3.Text = "do :"
        '
        'nm_CastkaOd
        '
        Me.nm_CastkaOd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nm_CastkaOd.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_CastkaOd.FormatString = "## ### ##0.00"
        Me.nm_CastkaOd.Location = New System.Drawing.Point(164, 60)
        Me.nm_CastkaOd.MaskInput = "nnnnnnnn.nn"
        Me.nm_CastkaOd.Name = "nm_CastkaOd"
        Me.nm_CastkaOd.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_CastkaOd.Size = New System.Drawing.Size(84, 19)
        Me.nm_CastkaOd.TabIndex = 111
        '
        'Label2
        '
        Appearance8.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance8
        Me.Label2.Location = New System.Drawing.Point(8, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 16)
        Me.Label2.TabIndex = 109
        Me.Label2.Tag = "<LS:1237#>"
        Me.Label2.Text = "Stát odběratele musí být :"
        '
        'Label1
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance9
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 16)
        Me.Label1.TabIndex = 108
        Me.Label1.Tag = "<LS:1236#>"
        Me.Label1.Text = "Doprava musí být :"
        '
        'CboStat
        '
        Me.CboStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboStat.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboStat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonQuickAccessToolbarButton
        Me.CboStat.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboStat.Location = New System.Drawing.Point(164, 40)
        Me.CboStat.Name = "CboStat"
        Me.CboStat.Size = New System.Drawing.Size(200, 19)
        Me.CboStat.TabIndex = 106
        '
        'cboDoprava
        '
        Me.cboDoprava.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDoprava.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboDoprava.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonQuickAccessToolbarButton
        Me.cboDoprava.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDoprava.Location = New System.Drawing.Point(164, 20)
        Me.cboDoprava.Name = "cboDoprava"
        Me.cboDoprava.Size = New System.Drawing.Size(200, 19)
        Me.cboDoprava.TabIndex = 104
        '
        'Label4
        '
        Appearance10.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance10
        Me.Label4.Location = New System.Drawing.Point(8, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 16)
        Me.Label4.TabIndex = 110
        Me.Label4.Tag = "<LS:1238#>"
        Me.Label4.Text = "Částka dokladu musí být od :"
        '
        'Button1
        '
        Appearance15.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.Button1.Appearance = Appearance15
        Me.Button1.Location = New System.Drawing.Point(86, 292)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 19)
        Me.Button1.TabIndex = 107
        Me.Button1.TabStop = False
        Me.Button1.Visible = False
        '
        'btnCiselnikMJ
        '
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Me.btnCiselnikMJ.Appearance = Appearance7
        Me.btnCiselnikMJ.ForeColor = System.Drawing.Color.Black
        Me.btnCiselnikMJ.Location = New System.Drawing.Point(86, 272)
        Me.btnCiselnikMJ.Name = "btnCiselnikMJ"
        Me.btnCiselnikMJ.Size = New System.Drawing.Size(21, 19)
        Me.btnCiselnikMJ.TabIndex = 105
        Me.btnCiselnikMJ.TabStop = False
        Me.btnCiselnikMJ.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nm_CenazKarty)
        Me.GroupBox3.Controls.Add(Me.Opt_Neuctovat)
        Me.GroupBox3.Controls.Add(Me.nm_Sleva)
        Me.GroupBox3.Controls.Add(Me.Opt_Uctovat_Sleva)
        Me.GroupBox3.Controls.Add(Me.nm_PevnaCena)
        Me.GroupBox3.Controls.Add(Me.Opt_Uctovat_Jinacena)
        Me.GroupBox3.Controls.Add(Me.Opt_Uctovat_Normal)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 122)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(372, 96)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "<LS:1240#>"
        Me.GroupBox3.Text = "Akce automatické položky"
        '
        'nm_CenazKarty
        '
        Me.nm_CenazKarty.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.nm_CenazKarty.FormatString = "## ### ##0.00"
        Me.nm_CenazKarty.Location = New System.Drawing.Point(276, 36)
        Me.nm_CenazKarty.MaskInput = "nnnnnnnn.nn"
        Me.nm_CenazKarty.Name = "nm_CenazKarty"
        Me.nm_CenazKarty.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_CenazKarty.ReadOnly = True
        Me.nm_CenazKarty.Size = New System.Drawing.Size(92, 17)
        Me.nm_CenazKarty.TabIndex = 7
        '
        'Opt_Neuctovat
        '
        Me.Opt_Neuctovat.Location = New System.Drawing.Point(8, 20)
        Me.Opt_Neuctovat.Name = "Opt_Neuctovat"
        Me.Opt_Neuctovat.Size = New System.Drawing.Size(266, 16)
        Me.Opt_Neuctovat.TabIndex = 6
        Me.Opt_Neuctovat.Tag = "<LS:1241#>"
        Me.Opt_Neuctovat.Text = "Nezaúčtovat položku"
        '
        'nm_Sleva
        '
        Me.nm_Sleva.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_Sleva.FormatString = "## ### ##0.00"
        Me.nm_Sleva.Location = New System.Drawing.Point(276, 72)
        Me.nm_Sleva.MaskInput = "nnnnnnnn.nn"
        Me.nm_Sleva.Name = "nm_Sleva"
        Me.nm_Sleva.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Sleva.Size = New System.Drawing.Size(92, 19)
        Me.nm_Sleva.TabIndex = 5
        '
        'Opt_Uctovat_Sleva
        '
        Me.Opt_Uctovat_Sleva.Location = New System.Drawing.Point(8, 74)
        Me.Opt_Uctovat_Sleva.Name = "Opt_Uctovat_Sleva"
        Me.Opt_Uctovat_Sleva.Size = New System.Drawing.Size(266, 16)
        Me.Opt_Uctovat_Sleva.TabIndex = 4
        Me.Opt_Uctovat_Sleva.Tag = "<LS:1244#>"
        Me.Opt_Uctovat_Sleva.Text = "Poskytnout dodatečnou slevu"
        '
        'nm_PevnaCena
        '
        Me.nm_PevnaCena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.nm_PevnaCena.FormatString = "## ### ##0.00"
        Me.nm_PevnaCena.Location = New System.Drawing.Point(276, 54)
        Me.nm_PevnaCena.MaskInput = "nnnnnnnn.nn"
        Me.nm_PevnaCena.Name = "nm_PevnaCena"
        Me.nm_PevnaCena.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_PevnaCena.Size = New System.Drawing.Size(92, 19)
        Me.nm_PevnaCena.TabIndex = 3
        '
        'Opt_Uctovat_Jinacena
        '
        Me.Opt_Uctovat_Jinacena.Location = New System.Drawing.Point(8, 56)
        Me.Opt_Uctovat_Jinacena.Name = "Opt_Uctovat_Jinacena"
        Me.Opt_Uctovat_Jinacena.Size = New System.Drawing.Size(266, 16)
        Me.Opt_Uctovat_Jinacena.TabIndex = 1
        Me.Opt_Uctovat_Jinacena.Tag = "<LS:1243#>"
        Me.Opt_Uctovat_Jinacena.Text = "Zaúčtovat pevné ceně"
        '
        'Opt_Uctovat_Normal
        '
        Me.Opt_Uctovat_Normal.Location = New System.Drawing.Point(8, 38)
        Me.Opt_Uctovat_Normal.Name = "Opt_Uctovat_Normal"
        Me.Opt_Uctovat_Normal.Size = New System.Drawing.Size(266, 16)
        Me.Opt_Uctovat_Normal.TabIndex = 0
        Me.Opt_Uctovat_Normal.Tag = "<LS:1242#>"
        Me.Opt_Uctovat_Normal.Text = "Zaúčtovat v nastavené ceně (převzít z karty)"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(196, 224)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowFocusRect = False
        Me.BtnOK.Size = New System.Drawing.Size(88, 28)
        Me.BtnOK.TabIndex = 106
        Me.BtnOK.Tag = "<LS:1245#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(290, 224)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowFocusRect = False
        Me.BtnStorno.Size = New System.Drawing.Size(88, 28)
        Me.BtnStorno.TabIndex = 107
        Me.BtnStorno.Tag = "<LS:1246#>"
        Me.BtnStorno.Text = "Storno"
        '
        'CboProdukt
        '
        Me.CboProdukt.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CboProdukt.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonQuickAccessToolbarButton
        Me.CboProdukt.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboProdukt.Location = New System.Drawing.Point(8, 8)
        Me.CboProdukt.MaxDropDownItems = 20
        Me.CboProdukt.Name = "CboProdukt"
        Me.CboProdukt.Size = New System.Drawing.Size(370, 19)
        Me.CboProdukt.TabIndex = 108
        '
        'Add_AutomatickaPolozka
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(382, 258)
        Me.Controls.Add(Me.CboProdukt)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCiselnikMJ)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_AutomatickaPolozka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Automatická položka"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nm_CastkaDo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_CastkaOd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDoprava, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nm_CenazKarty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Sleva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_PevnaCena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboProdukt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
