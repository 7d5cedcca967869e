<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tisk_UctoLikvidace
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tisk_UctoLikvidace_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

    'Note: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CboTiskarna As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents CboDokument As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents nm_Kopie As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents BtnTisk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnNahled As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChkRozsirena As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("Set")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tisk_UctoLikvidace))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.CboDokument = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_Kopie = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.CboTiskarna = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChkRozsirena = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnTisk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnNahled = New Infragistics.Win.Misc.UltraButton()
        Me.Tisk_UctoLikvidace_Fill_Panel = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tisk_UctoLikvidace_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance1
        Me.Label1.Location = New System.Drawing.Point(23, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:442#>"
        Me.Label1.Text = "Tiskárna :"
        '
        'Label3
        '
        Appearance2.TextHAlignAsString = "Right"
        Appearance2.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance2
        Me.Label3.Location = New System.Drawing.Point(317, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "<LS:443#>"
        Me.Label3.Text = "Kopie :"
        '
        'CboDokument
        '
        Me.CboDokument.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance3.Image = My.Resources.Options_16
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        EditorButton1.Appearance = Appearance3
        EditorButton1.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        EditorButton1.Key = "Set"
        Me.CboDokument.ButtonsRight.Add(EditorButton1)
        Me.CboDokument.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboDokument.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboDokument.Location = New System.Drawing.Point(103, 20)
        Me.CboDokument.Name = "CboDokument"
        Me.CboDokument.Size = New System.Drawing.Size(324, 19)
        Me.CboDokument.TabIndex = 251
        '
        'Label2
        '
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance4
        Me.Label2.Location = New System.Drawing.Point(23, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "<LS:441#>"
        Me.Label2.Text = "Tiskopis :"
        '
        'nm_Kopie
        '
        Me.nm_Kopie.AutoSize = False
        Me.nm_Kopie.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nm_Kopie.FormatString = "#0"
        Me.nm_Kopie.Location = New System.Drawing.Point(363, 42)
        Me.nm_Kopie.MaskInput = "nnnn"
        Me.nm_Kopie.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nm_Kopie.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nm_Kopie.Name = "nm_Kopie"
        Me.nm_Kopie.PromptChar = " "c
        Me.nm_Kopie.Size = New System.Drawing.Size(64, 20)
        Me.nm_Kopie.SpinButtonDisplayStyle = CType(1, Infragistics.Win.ButtonDisplayStyle)
        Me.nm_Kopie.TabIndex = 333
        Me.nm_Kopie.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CboTiskarna
        '
        Me.CboTiskarna.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboTiskarna.ButtonStyle = CType(11, Infragistics.Win.UIElementButtonStyle)
        Me.CboTiskarna.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboTiskarna.Location = New System.Drawing.Point(103, 42)
        Me.CboTiskarna.Name = "CboTiskarna"
        Me.CboTiskarna.Size = New System.Drawing.Size(210, 19)
        Me.CboTiskarna.TabIndex = 250
        '
        'ChkRozsirena
        '
        Me.ChkRozsirena.Location = New System.Drawing.Point(103, 66)
        Me.ChkRozsirena.Name = "ChkRozsirena"
        Me.ChkRozsirena.Size = New System.Drawing.Size(324, 22)
        Me.ChkRozsirena.TabIndex = 335
        Me.ChkRozsirena.Tag = "<LS:444#>"
        Me.ChkRozsirena.Text = "Tisknout rozšířenou likvidaci"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(363, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 280
        Me.BtnStorno.Tag = "<LS:447#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnTisk
        '
        Me.BtnTisk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = resources.GetObject("Appearance16.Image")
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnTisk.Appearance = Appearance5
        Me.BtnTisk.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnTisk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnTisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BtnTisk.Location = New System.Drawing.Point(207, 10)
        Me.BtnTisk.Name = "BtnTisk"
        Me.BtnTisk.Size = New System.Drawing.Size(72, 25)
        Me.BtnTisk.TabIndex = 281
        Me.BtnTisk.Tag = "<LS:445#>"
        Me.BtnTisk.Text = "Tisk"
        '
        'BtnNahled
        '
        Me.BtnNahled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = resources.GetObject("Appearance17.Image")
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnNahled.Appearance = Appearance6
        Me.BtnNahled.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.BtnNahled.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnNahled.Location = New System.Drawing.Point(285, 10)
        Me.BtnNahled.Name = "BtnNahled"
        Me.BtnNahled.Size = New System.Drawing.Size(72, 25)
        Me.BtnNahled.TabIndex = 279
        Me.BtnNahled.Tag = "<LS:446#>"
        Me.BtnNahled.Text = "Náhled"
        '
        'Tisk_UctoLikvidace_Fill_Panel
        '
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.Label1)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.Label3)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.CboDokument)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.Label2)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.nm_Kopie)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.ChkRozsirena)
        Me.Tisk_UctoLikvidace_Fill_Panel.Controls.Add(Me.CboTiskarna)
        Me.Tisk_UctoLikvidace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tisk_UctoLikvidace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tisk_UctoLikvidace_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Tisk_UctoLikvidace_Fill_Panel.Name = "Tisk_UctoLikvidace_Fill_Panel"
        Me.Tisk_UctoLikvidace_Fill_Panel.Size = New System.Drawing.Size(444, 108)
        Me.Tisk_UctoLikvidace_Fill_Panel.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.UltraLabel6)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnNahled)
        Me.Panel2.Controls.Add(Me.BtnTisk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(444, 44)
        Me.Panel2.TabIndex = 386
        '
        'UltraLabel6
        '
        Appearance7.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance7.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance7.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance7
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(444, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = CType(0, Infragistics.Win.TextRenderingMode)
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Tisk_UctoLikvidace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(444, 152)
        Me.Controls.Add(Me.Tisk_UctoLikvidace_Fill_Panel)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tisk_UctoLikvidace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tisk - likvidace dokladu"
        CType(Me.CboDokument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nm_Kopie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboTiskarna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tisk_UctoLikvidace_Fill_Panel.ResumeLayout(False)
        Me.Tisk_UctoLikvidace_Fill_Panel.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
