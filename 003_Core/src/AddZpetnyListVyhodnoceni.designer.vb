<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddZpetnyListVyhodnoceni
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.txtIdentifC = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtIdentifB = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtIdentifA = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.chkVratitDodavateli = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.opt_RES_Neni = New System.Windows.Forms.RadioButton()
        Me.Opt_RES_Zaslzpet = New System.Windows.Forms.RadioButton()
        Me.opt_RES_Odkup = New System.Windows.Forms.RadioButton()
        Me.Opt_RES_Storno = New System.Windows.Forms.RadioButton()
        Me.opt_RES_Dobropis = New System.Windows.Forms.RadioButton()
        Me.Panel8.SuspendLayout()
        CType(Me.txtIdentifC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdentifB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdentifA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVratitDodavateli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 166)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(507, 44)
        Me.Panel8.TabIndex = 9
        '
        'UltraLabel6
        '
        Appearance26.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance26.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance26.BackGradientStyle = CType(6, Infragistics.Win.GradientStyle)
        Me.UltraLabel6.Appearance = Appearance26
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(507, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(427, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:1726#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance20
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(351, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:1725#>"
        Me.BtnOK.Text = "Uložit"
        '
        'txtIdentifC
        '
        Me.txtIdentifC.AccessibleDescription = "Editors"
        Me.txtIdentifC.AccessibleName = "Editors"
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.TextHAlignAsString = "Center"
        Me.txtIdentifC.Appearance = Appearance9
        Me.txtIdentifC.AutoSize = False
        Me.txtIdentifC.BackColor = System.Drawing.Color.White
        Me.txtIdentifC.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIdentifC.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.txtIdentifC.Location = New System.Drawing.Point(264, 14)
        Me.txtIdentifC.MaxLength = 3
        Me.txtIdentifC.Name = "txtIdentifC"
        Me.txtIdentifC.Size = New System.Drawing.Size(48, 20)
        Me.txtIdentifC.TabIndex = 2
        Me.txtIdentifC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtIdentifB
        '
        Me.txtIdentifB.AccessibleDescription = "Editors"
        Me.txtIdentifB.AccessibleName = "Editors"
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.TextHAlignAsString = "Center"
        Me.txtIdentifB.Appearance = Appearance10
        Me.txtIdentifB.AutoSize = False
        Me.txtIdentifB.BackColor = System.Drawing.Color.White
        Me.txtIdentifB.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIdentifB.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.txtIdentifB.Location = New System.Drawing.Point(214, 14)
        Me.txtIdentifB.MaxLength = 3
        Me.txtIdentifB.Name = "txtIdentifB"
        Me.txtIdentifB.Size = New System.Drawing.Size(48, 20)
        Me.txtIdentifB.TabIndex = 1
        Me.txtIdentifB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraLabel11
        '
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.TextHAlignAsString = "Right"
        Appearance8.TextTrimming = CType(9, Infragistics.Win.TextTrimming)
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel11.Appearance = Appearance8
        Me.UltraLabel11.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraLabel11.ForeColor = System.Drawing.Color.Gray
        Me.UltraLabel11.Location = New System.Drawing.Point(17, 13)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(144, 19)
        Me.UltraLabel11.TabIndex = 372
        Me.UltraLabel11.Tag = ""
        Me.UltraLabel11.Text = "Identifikátor:"
        '
        'txtIdentifA
        '
        Me.txtIdentifA.AccessibleDescription = "Editors"
        Me.txtIdentifA.AccessibleName = "Editors"
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.TextHAlignAsString = "Center"
        Me.txtIdentifA.Appearance = Appearance14
        Me.txtIdentifA.AutoSize = False
        Me.txtIdentifA.BackColor = System.Drawing.Color.White
        Me.txtIdentifA.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtIdentifA.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.txtIdentifA.Location = New System.Drawing.Point(164, 14)
        Me.txtIdentifA.MaxLength = 3
        Me.txtIdentifA.Name = "txtIdentifA"
        Me.txtIdentifA.Size = New System.Drawing.Size(48, 20)
        Me.txtIdentifA.TabIndex = 0
        Me.txtIdentifA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkVratitDodavateli
        '
        Appearance15.TextHAlignAsString = "Left"
        Me.chkVratitDodavateli.Appearance = Appearance15
        Me.chkVratitDodavateli.BackColor = System.Drawing.Color.Transparent
        Me.chkVratitDodavateli.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVratitDodavateli.Location = New System.Drawing.Point(370, 66)
        Me.chkVratitDodavateli.Name = "chkVratitDodavateli"
        Me.chkVratitDodavateli.Size = New System.Drawing.Size(125, 20)
        Me.chkVratitDodavateli.TabIndex = 5
        Me.chkVratitDodavateli.Tag = ""
        Me.chkVratitDodavateli.Text = "Vrátit dodavateli"
        '
        'opt_RES_Neni
        '
        Me.opt_RES_Neni.BackColor = System.Drawing.Color.Transparent
        Me.opt_RES_Neni.Checked = True
        Me.opt_RES_Neni.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.opt_RES_Neni.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.opt_RES_Neni.Location = New System.Drawing.Point(164, 44)
        Me.opt_RES_Neni.Name = "opt_RES_Neni"
        Me.opt_RES_Neni.Size = New System.Drawing.Size(238, 20)
        Me.opt_RES_Neni.TabIndex = 3
        Me.opt_RES_Neni.TabStop = True
        Me.opt_RES_Neni.Tag = ""
        Me.opt_RES_Neni.Text = "Nerozhodnuto"
        Me.opt_RES_Neni.UseVisualStyleBackColor = False
        '
        'Opt_RES_Zaslzpet
        '
        Me.Opt_RES_Zaslzpet.BackColor = System.Drawing.Color.Transparent
        Me.Opt_RES_Zaslzpet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_RES_Zaslzpet.Location = New System.Drawing.Point(164, 132)
        Me.Opt_RES_Zaslzpet.Name = "Opt_RES_Zaslzpet"
        Me.Opt_RES_Zaslzpet.Size = New System.Drawing.Size(238, 20)
        Me.Opt_RES_Zaslzpet.TabIndex = 8
        Me.Opt_RES_Zaslzpet.Tag = ""
        Me.Opt_RES_Zaslzpet.Text = "Vrácení zpět odběrateli"
        Me.Opt_RES_Zaslzpet.UseVisualStyleBackColor = False
        '
        'opt_RES_Odkup
        '
        Me.opt_RES_Odkup.BackColor = System.Drawing.Color.Transparent
        Me.opt_RES_Odkup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.opt_RES_Odkup.Location = New System.Drawing.Point(164, 88)
        Me.opt_RES_Odkup.Name = "opt_RES_Odkup"
        Me.opt_RES_Odkup.Size = New System.Drawing.Size(159, 20)
        Me.opt_RES_Odkup.TabIndex = 6
        Me.opt_RES_Odkup.Tag = ""
        Me.opt_RES_Odkup.Text = "ODKUP (odprodej zboží)"
        Me.opt_RES_Odkup.UseVisualStyleBackColor = False
        '
        'Opt_RES_Storno
        '
        Me.Opt_RES_Storno.BackColor = System.Drawing.Color.Transparent
        Me.Opt_RES_Storno.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Opt_RES_Storno.Location = New System.Drawing.Point(164, 110)
        Me.Opt_RES_Storno.Name = "Opt_RES_Storno"
        Me.Opt_RES_Storno.Size = New System.Drawing.Size(159, 20)
        Me.Opt_RES_Storno.TabIndex = 7
        Me.Opt_RES_Storno.Tag = "<LS:283#>"
        Me.Opt_RES_Storno.Text = "STORNO Dokladu"
        Me.Opt_RES_Storno.UseVisualStyleBackColor = False
        '
        'opt_RES_Dobropis
        '
        Me.opt_RES_Dobropis.BackColor = System.Drawing.Color.Transparent
        Me.opt_RES_Dobropis.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.opt_RES_Dobropis.Location = New System.Drawing.Point(164, 66)
        Me.opt_RES_Dobropis.Name = "opt_RES_Dobropis"
        Me.opt_RES_Dobropis.Size = New System.Drawing.Size(200, 20)
        Me.opt_RES_Dobropis.TabIndex = 4
        Me.opt_RES_Dobropis.Tag = ""
        Me.opt_RES_Dobropis.Text = "VRATKA (dobropis)"
        Me.opt_RES_Dobropis.UseVisualStyleBackColor = False
        '
        'AddZpetnyListVyhodnoceni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(507, 210)
        Me.Controls.Add(Me.chkVratitDodavateli)
        Me.Controls.Add(Me.opt_RES_Neni)
        Me.Controls.Add(Me.Opt_RES_Zaslzpet)
        Me.Controls.Add(Me.opt_RES_Odkup)
        Me.Controls.Add(Me.Opt_RES_Storno)
        Me.Controls.Add(Me.opt_RES_Dobropis)
        Me.Controls.Add(Me.txtIdentifC)
        Me.Controls.Add(Me.txtIdentifB)
        Me.Controls.Add(Me.UltraLabel11)
        Me.Controls.Add(Me.txtIdentifA)
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddZpetnyListVyhodnoceni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hodnocení vratek podle identifikátorů"
        Me.Panel8.ResumeLayout(False)
        CType(Me.txtIdentifC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdentifB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdentifA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVratitDodavateli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Private WithEvents txtIdentifC As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Private WithEvents txtIdentifB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents txtIdentifA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents chkVratitDodavateli As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents opt_RES_Neni As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_RES_Zaslzpet As System.Windows.Forms.RadioButton
    Friend WithEvents opt_RES_Odkup As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_RES_Storno As System.Windows.Forms.RadioButton
    Friend WithEvents opt_RES_Dobropis As System.Windows.Forms.RadioButton
End Class
