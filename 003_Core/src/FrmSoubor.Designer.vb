<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSoubor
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblEncrypt = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.nm_PocetVerzi = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LblAdresar = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblRead = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblInsert = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblVelikost = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New Infragistics.Win.Misc.UltraLabel()
        Me.ImgIcon = New System.Windows.Forms.PictureBox()
        Me.LblTyp = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ChkBackUp = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.nm_PocetVerzi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.LblEncrypt)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.nm_PocetVerzi)
        Me.UltraTabPageControl1.Controls.Add(Me.LblAdresar)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.LblEdit)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.LblRead)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.LblInsert)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.LblVelikost)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.ImgIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.LblTyp)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.TxtNazev)
        Me.UltraTabPageControl1.Controls.Add(Me.ChkBackUp)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(450, 215)
        '
        'LblEncrypt
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.LblEncrypt.Appearance = Appearance1
        Me.LblEncrypt.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEncrypt.Location = New System.Drawing.Point(150, 52)
        Me.LblEncrypt.Name = "LblEncrypt"
        Me.LblEncrypt.Size = New System.Drawing.Size(294, 20)
        Me.LblEncrypt.TabIndex = 22
        Me.LblEncrypt.Text = "Label5"
        '
        'Label10
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label10.Appearance = Appearance2
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(62, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 20)
        Me.Label10.TabIndex = 21
        Me.Label10.Tag = "<LS:212#>"
        Me.Label10.Text = "Šifrování :"
        '
        'Label3
        '
        Appearance3.TextHAlignAsString = "Left"
        Me.Label3.Appearance = Appearance3
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(220, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Tag = "<LS:219#>"
        Me.Label3.Text = "0 = bez omezení"
        '
        'nm_PocetVerzi
        '
        Me.nm_PocetVerzi.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nm_PocetVerzi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Me.nm_PocetVerzi.Location = New System.Drawing.Point(150, 184)
        Me.nm_PocetVerzi.MaskInput = "nnn"
        Me.nm_PocetVerzi.MaxValue = 999
        Me.nm_PocetVerzi.MinValue = 0
        Me.nm_PocetVerzi.Name = "nm_PocetVerzi"
        Me.nm_PocetVerzi.PromptChar = " "c
        Me.nm_PocetVerzi.Size = New System.Drawing.Size(68, 19)
        Me.nm_PocetVerzi.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.nm_PocetVerzi.TabIndex = 19
        '
        'LblAdresar
        '
        Appearance4.TextHAlignAsString = "Left"
        Me.LblAdresar.Appearance = Appearance4
        Me.LblAdresar.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblAdresar.Location = New System.Drawing.Point(150, 162)
        Me.LblAdresar.Name = "LblAdresar"
        Me.LblAdresar.Size = New System.Drawing.Size(294, 20)
        Me.LblAdresar.TabIndex = 18
        Me.LblAdresar.Text = "Label5"
        '
        'Label7
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance5
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 20)
        Me.Label7.TabIndex = 17
        Me.Label7.Tag = "<LS:217#>"
        Me.Label7.Text = "Původní adresář :"
        '
        'LblEdit
        '
        Appearance6.TextHAlignAsString = "Left"
        Me.LblEdit.Appearance = Appearance6
        Me.LblEdit.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEdit.Location = New System.Drawing.Point(150, 140)
        Me.LblEdit.Name = "LblEdit"
        Me.LblEdit.Size = New System.Drawing.Size(294, 20)
        Me.LblEdit.TabIndex = 16
        Me.LblEdit.Text = "Label5"
        '
        'Label8
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label8.Appearance = Appearance7
        Me.Label8.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(62, 140)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Tag = "<LS:216#>"
        Me.Label8.Text = "Změněno :"
        '
        'LblRead
        '
        Appearance8.TextHAlignAsString = "Left"
        Me.LblRead.Appearance = Appearance8
        Me.LblRead.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblRead.Location = New System.Drawing.Point(150, 118)
        Me.LblRead.Name = "LblRead"
        Me.LblRead.Size = New System.Drawing.Size(294, 20)
        Me.LblRead.TabIndex = 14
        Me.LblRead.Text = "Label5"
        '
        'Label5
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance9
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(62, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Tag = "<LS:215#>"
        Me.Label5.Text = "Otevřeno :"
        '
        'LblInsert
        '
        Appearance10.TextHAlignAsString = "Left"
        Me.LblInsert.Appearance = Appearance10
        Me.LblInsert.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblInsert.Location = New System.Drawing.Point(150, 96)
        Me.LblInsert.Name = "LblInsert"
        Me.LblInsert.Size = New System.Drawing.Size(294, 20)
        Me.LblInsert.TabIndex = 12
        Me.LblInsert.Text = "Label5"
        '
        'Label6
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.Label6.Appearance = Appearance11
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(62, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Tag = "<LS:214#>"
        Me.Label6.Text = "Vloženo :"
        '
        'LblVelikost
        '
        Appearance12.TextHAlignAsString = "Left"
        Me.LblVelikost.Appearance = Appearance12
        Me.LblVelikost.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVelikost.Location = New System.Drawing.Point(150, 74)
        Me.LblVelikost.Name = "LblVelikost"
        Me.LblVelikost.Size = New System.Drawing.Size(294, 20)
        Me.LblVelikost.TabIndex = 10
        Me.LblVelikost.Text = "Label3"
        '
        'Label4
        '
        Appearance13.TextHAlignAsString = "Right"
        Me.Label4.Appearance = Appearance13
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(62, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Tag = "<LS:213#>"
        Me.Label4.Text = "Velikost :"
        '
        'ImgIcon
        '
        Me.ImgIcon.BackColor = System.Drawing.Color.Transparent
        Me.ImgIcon.Location = New System.Drawing.Point(4, 6)
        Me.ImgIcon.Name = "ImgIcon"
        Me.ImgIcon.Size = New System.Drawing.Size(56, 44)
        Me.ImgIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImgIcon.TabIndex = 8
        Me.ImgIcon.TabStop = False
        '
        'LblTyp
        '
        Appearance14.TextHAlignAsString = "Left"
        Me.LblTyp.Appearance = Appearance14
        Me.LblTyp.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTyp.Location = New System.Drawing.Point(150, 30)
        Me.LblTyp.Name = "LblTyp"
        Me.LblTyp.Size = New System.Drawing.Size(294, 20)
        Me.LblTyp.TabIndex = 7
        Me.LblTyp.Text = "Label3"
        '
        'Label2
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance15
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(62, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Tag = "<LS:211#>"
        Me.Label2.Text = "Typ souboru :"
        '
        'Label1
        '
        Appearance16.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance16
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(62, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "<LS:210#>"
        Me.Label1.Text = "Název souboru :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(148, 6)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(296, 19)
        Me.TxtNazev.TabIndex = 2
        '
        'ChkBackUp
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.ChkBackUp.Appearance = Appearance17
        Me.ChkBackUp.BackColor = System.Drawing.Color.Transparent
        Me.ChkBackUp.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkBackUp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBackUp.Location = New System.Drawing.Point(12, 184)
        Me.ChkBackUp.Name = "ChkBackUp"
        Me.ChkBackUp.Size = New System.Drawing.Size(136, 22)
        Me.ChkBackUp.TabIndex = 5
        Me.ChkBackUp.Tag = "<LS:218#>"
        Me.ChkBackUp.Text = "Zálohování verzí"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(450, 215)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(450, 215)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(450, 215)
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(294, 254)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Tag = "<LS:220#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(380, 254)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(82, 28)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Tag = "<LS:221#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Location = New System.Drawing.Point(10, 12)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(452, 236)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.UltraTabControl1.TabIndex = 6
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Tag = "<LS:206#>"
        UltraTab1.Text = "Soubor"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Tag = "<LS:207#>"
        UltraTab2.Text = "Oprávnění"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Tag = "<LS:208#>"
        UltraTab3.Text = "Zálohy"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Tag = "<LS:209#>"
        UltraTab4.Text = "Protokol přístupů"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(450, 215)
        '
        'FrmSoubor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(470, 290)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSoubor"
        Me.Text = "Informace o souboru"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.nm_PocetVerzi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChkBackUp As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblTyp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ImgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblVelikost As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblRead As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblAdresar As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nm_PocetVerzi As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblEncrypt As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
End Class
