Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetSklady
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

  Friend WithEvents CboReklamace As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents CboNeobjednane As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Label10 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents CboPoskozene As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Label11 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents CboNedodane As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Label12 As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents Label6 As Infragistics.Win.Misc.UltraLabel
  Public WithEvents CboSklad_Material As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
  Public WithEvents CboSklad_Zbozi As Infragistics.Win.UltraWinEditors.UltraComboEditor
  Friend WithEvents Synaptic_Sklady1 As Synaptic_Sklady
  Friend WithEvents set_Sklady_Fill_Panel As System.Windows.Forms.Panel
  Friend WithEvents chkAllowToOtherStocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents chkPrevodChyb As Infragistics.Win.UltraWinEditors.UltraCheckEditor
  Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
  Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
  Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
  Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
  Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
  Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
    Me.Synaptic_Sklady1 = New Synaptic_Sklady
    Me.CboReklamace = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.Label13 = New Infragistics.Win.Misc.UltraLabel
    Me.CboNeobjednane = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.Label10 = New Infragistics.Win.Misc.UltraLabel
    Me.CboPoskozene = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.Label11 = New Infragistics.Win.Misc.UltraLabel
    Me.CboNedodane = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.Label12 = New Infragistics.Win.Misc.UltraLabel
    Me.Label6 = New Infragistics.Win.Misc.UltraLabel
    Me.CboSklad_Material = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.Label5 = New Infragistics.Win.Misc.UltraLabel
    Me.CboSklad_Zbozi = New Infragistics.Win.UltraWinEditors.UltraComboEditor
    Me.set_Sklady_Fill_Panel = New System.Windows.Forms.Panel
    Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
    Me.chkPrevodChyb = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.chkAllowToOtherStocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl
    Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    CType(Me.CboReklamace, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CboNeobjednane, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CboPoskozene, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CboNedodane, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CboSklad_Material, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CboSklad_Zbozi, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.set_Sklady_Fill_Panel.SuspendLayout()
    CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkPrevodChyb, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkAllowToOtherStocks, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.tbPhones_Customer.SuspendLayout()
    Me.UltraTabPageControl6.SuspendLayout()
    Me.UltraTabPageControl8.SuspendLayout()
    Me.SuspendLayout()
    '
    'Synaptic_Sklady1
    '
    Me.Synaptic_Sklady1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Synaptic_Sklady1.Location = New System.Drawing.Point(0, 0)
    Me.Synaptic_Sklady1.Name = "Synaptic_Sklady1"
    Me.Synaptic_Sklady1.p_GridLabelBackColor = System.Drawing.SystemColors.Control
    Me.Synaptic_Sklady1.p_GridLabelForeColor = System.Drawing.Color.Black
    Me.Synaptic_Sklady1.p_GridLabelText = ""
    Me.Synaptic_Sklady1.Size = New System.Drawing.Size(724, 399)
    Me.Synaptic_Sklady1.TabIndex = 272
    '
    'CboReklamace
    '
    Me.CboReklamace.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboReklamace.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.CboReklamace.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboReklamace.Location = New System.Drawing.Point(197, 128)
    Me.CboReklamace.Name = "CboReklamace"
    Me.CboReklamace.Size = New System.Drawing.Size(355, 19)
    Me.CboReklamace.TabIndex = 271
    '
    'Label13
    '
    Appearance2.TextHAlignAsString = "Right"
    Me.Label13.Appearance = Appearance2
    Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
    Me.Label13.Location = New System.Drawing.Point(17, 128)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(178, 18)
    Me.Label13.TabIndex = 270
    Me.Label13.Tag = "<LS:1793#>"
    Me.Label13.Text = "Sklad pro zboží z reklamací :"
    '
    'CboNeobjednane
    '
    Me.CboNeobjednane.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboNeobjednane.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.CboNeobjednane.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboNeobjednane.Location = New System.Drawing.Point(197, 106)
    Me.CboNeobjednane.Name = "CboNeobjednane"
    Me.CboNeobjednane.Size = New System.Drawing.Size(355, 19)
    Me.CboNeobjednane.TabIndex = 269
    '
    'Label10
    '
    Appearance3.TextHAlignAsString = "Right"
    Me.Label10.Appearance = Appearance3
    Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
    Me.Label10.Location = New System.Drawing.Point(17, 106)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(178, 18)
    Me.Label10.TabIndex = 268
    Me.Label10.Tag = "<LS:1792#>"
    Me.Label10.Text = "Sklad pro neobjednané zboží :"
    '
    'CboPoskozene
    '
    Me.CboPoskozene.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboPoskozene.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.CboPoskozene.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboPoskozene.Location = New System.Drawing.Point(197, 84)
    Me.CboPoskozene.Name = "CboPoskozene"
    Me.CboPoskozene.Size = New System.Drawing.Size(355, 19)
    Me.CboPoskozene.TabIndex = 267
    '
    'Label11
    '
    Appearance4.TextHAlignAsString = "Right"
    Me.Label11.Appearance = Appearance4
    Me.Label11.BackColorInternal = System.Drawing.Color.Transparent
    Me.Label11.Location = New System.Drawing.Point(17, 84)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(178, 18)
    Me.Label11.TabIndex = 266
    Me.Label11.Tag = "<LS:1791#>"
    Me.Label11.Text = "Sklad pro poškozené zboží :"
    '
    'CboNedodane
    '
    Me.CboNedodane.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboNedodane.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
    Me.CboNedodane.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboNedodane.Location = New System.Drawing.Point(197, 62)
    Me.CboNedodane.Name = "CboNedodane"
    Me.CboNedodane.Size = New System.Drawing.Size(355, 19)
    Me.CboNedodane.TabIndex = 265
    '
    'Label12
    '
    Appearance12.TextHAlignAsString = "Right"
    Me.Label12.Appearance = Appearance12
    Me.Label12.BackColorInternal = System.Drawing.Color.Transparent
    Me.Label12.Location = New System.Drawing.Point(17, 62)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(178, 18)
    Me.Label12.TabIndex = 264
    Me.Label12.Tag = "<LS:1790#>"
    Me.Label12.Text = "Sklad pro nedodané zboží :"
    '
    'Label6
    '
    Appearance18.BackColor = System.Drawing.Color.Transparent
    Appearance18.TextHAlignAsString = "Right"
    Me.Label6.Appearance = Appearance18
    Me.Label6.Location = New System.Drawing.Point(17, 42)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(178, 16)
    Me.Label6.TabIndex = 229
    Me.Label6.Tag = "<LS:1789#>"
    Me.Label6.Text = "Primární sklad materiálu :"
    '
    'CboSklad_Material
    '
    Me.CboSklad_Material.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
    Me.CboSklad_Material.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboSklad_Material.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.CboSklad_Material.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboSklad_Material.Location = New System.Drawing.Point(197, 40)
    Me.CboSklad_Material.Name = "CboSklad_Material"
    Me.CboSklad_Material.Size = New System.Drawing.Size(355, 19)
    Me.CboSklad_Material.TabIndex = 230
    '
    'Label5
    '
    Appearance36.BackColor = System.Drawing.Color.Transparent
    Appearance36.TextHAlignAsString = "Right"
    Me.Label5.Appearance = Appearance36
    Me.Label5.Location = New System.Drawing.Point(17, 20)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(178, 18)
    Me.Label5.TabIndex = 227
    Me.Label5.Tag = "<LS:1788#>"
    Me.Label5.Text = "Primární sklad zboží :"
    '
    'CboSklad_Zbozi
    '
    Me.CboSklad_Zbozi.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
    Me.CboSklad_Zbozi.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
    Me.CboSklad_Zbozi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
    Me.CboSklad_Zbozi.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
    Me.CboSklad_Zbozi.Location = New System.Drawing.Point(197, 18)
    Me.CboSklad_Zbozi.Name = "CboSklad_Zbozi"
    Me.CboSklad_Zbozi.Size = New System.Drawing.Size(355, 19)
    Me.CboSklad_Zbozi.TabIndex = 228
    '
    'set_Sklady_Fill_Panel
    '
    Me.set_Sklady_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
    Me.set_Sklady_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
    Me.set_Sklady_Fill_Panel.Controls.Add(Me.UltraGroupBox1)
    Me.set_Sklady_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
    Me.set_Sklady_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.set_Sklady_Fill_Panel.Location = New System.Drawing.Point(0, 0)
    Me.set_Sklady_Fill_Panel.Name = "set_Sklady_Fill_Panel"
    Me.set_Sklady_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
    Me.set_Sklady_Fill_Panel.Size = New System.Drawing.Size(736, 444)
    Me.set_Sklady_Fill_Panel.TabIndex = 0
    '
    'UltraGroupBox1
    '
    Appearance37.BackColor = System.Drawing.SystemColors.Control
    Me.UltraGroupBox1.ContentAreaAppearance = Appearance37
    Me.UltraGroupBox1.Location = New System.Drawing.Point(97, 264)
    Me.UltraGroupBox1.Name = "UltraGroupBox1"
    Me.UltraGroupBox1.Size = New System.Drawing.Size(639, 180)
    Me.UltraGroupBox1.TabIndex = 274
    Me.UltraGroupBox1.Tag = "<LS:1794#>"
    Me.UltraGroupBox1.Text = "Sklady"
    '
    'chkPrevodChyb
    '
    Appearance38.BackColor = System.Drawing.SystemColors.Control
    Me.chkPrevodChyb.Appearance = Appearance38
    Me.chkPrevodChyb.BackColor = System.Drawing.Color.Transparent
    Me.chkPrevodChyb.BackColorInternal = System.Drawing.Color.Transparent
    Me.chkPrevodChyb.Location = New System.Drawing.Point(197, 177)
    Me.chkPrevodChyb.Name = "chkPrevodChyb"
    Me.chkPrevodChyb.Size = New System.Drawing.Size(355, 20)
    Me.chkPrevodChyb.TabIndex = 273
    Me.chkPrevodChyb.Text = "Automaticky nabízet převod chyb v dodávce"
    '
    'chkAllowToOtherStocks
    '
    Appearance46.BackColor = System.Drawing.SystemColors.Control
    Me.chkAllowToOtherStocks.Appearance = Appearance46
    Me.chkAllowToOtherStocks.BackColor = System.Drawing.Color.Transparent
    Me.chkAllowToOtherStocks.BackColorInternal = System.Drawing.Color.Transparent
    Me.chkAllowToOtherStocks.Location = New System.Drawing.Point(197, 153)
    Me.chkAllowToOtherStocks.Name = "chkAllowToOtherStocks"
    Me.chkAllowToOtherStocks.Size = New System.Drawing.Size(355, 20)
    Me.chkAllowToOtherStocks.TabIndex = 272
    Me.chkAllowToOtherStocks.Text = "Povolit příjem na vedlejší sklady"
    '
    'tbPhones_Customer
    '
    Me.tbPhones_Customer.AccessibleName = ""
    Appearance45.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance45.BackColor2 = System.Drawing.Color.White
    Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
    Appearance45.BorderColor = System.Drawing.Color.DarkGray
    Appearance45.FontData.BoldAsString = "True"
    Appearance45.FontData.Name = "Tahoma"
    Me.tbPhones_Customer.ActiveTabAppearance = Appearance45
    Appearance48.BackColor = System.Drawing.SystemColors.Control
    Appearance48.BorderColor = System.Drawing.Color.Silver
    Me.tbPhones_Customer.Appearance = Appearance48
    Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Appearance13.BorderColor = System.Drawing.Color.DarkGray
    Me.tbPhones_Customer.ClientAreaAppearance = Appearance13
    Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
    Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
    Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
    Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl8)
    Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
    Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 5)
    Me.tbPhones_Customer.Name = "tbPhones_Customer"
    Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
    Me.tbPhones_Customer.Size = New System.Drawing.Size(726, 434)
    Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
    Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
    Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.RoundedAttachedTab
    Appearance47.BackColor = System.Drawing.SystemColors.Control
    Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance47
    Me.tbPhones_Customer.TabIndex = 416
    Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
    UltraTab1.Key = "HomePage"
    UltraTab1.TabPage = Me.UltraTabPageControl6
    UltraTab1.Text = "Obecné"
    UltraTab2.Key = "Manager"
    UltraTab2.TabPage = Me.UltraTabPageControl8
    UltraTab2.Text = "Zobrazení informací"
    Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
    Me.tbPhones_Customer.UseAppStyling = False
    Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
    '
    'UltraTabSharedControlsPage2
    '
    Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
    Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(724, 399)
    '
    'UltraTabSharedControlsPage4
    '
    Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
    Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
    '
    'UltraTabPageControl6
    '
    Me.UltraTabPageControl6.Controls.Add(Me.Synaptic_Sklady1)
    Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
    Me.UltraTabPageControl6.Size = New System.Drawing.Size(724, 399)
    '
    'UltraTabPageControl8
    '
    Me.UltraTabPageControl8.Controls.Add(Me.chkPrevodChyb)
    Me.UltraTabPageControl8.Controls.Add(Me.CboSklad_Zbozi)
    Me.UltraTabPageControl8.Controls.Add(Me.chkAllowToOtherStocks)
    Me.UltraTabPageControl8.Controls.Add(Me.CboNedodane)
    Me.UltraTabPageControl8.Controls.Add(Me.Label5)
    Me.UltraTabPageControl8.Controls.Add(Me.Label11)
    Me.UltraTabPageControl8.Controls.Add(Me.CboReklamace)
    Me.UltraTabPageControl8.Controls.Add(Me.Label12)
    Me.UltraTabPageControl8.Controls.Add(Me.Label6)
    Me.UltraTabPageControl8.Controls.Add(Me.CboPoskozene)
    Me.UltraTabPageControl8.Controls.Add(Me.Label13)
    Me.UltraTabPageControl8.Controls.Add(Me.Label10)
    Me.UltraTabPageControl8.Controls.Add(Me.CboSklad_Material)
    Me.UltraTabPageControl8.Controls.Add(Me.CboNeobjednane)
    Me.UltraTabPageControl8.Location = New System.Drawing.Point(1, 34)
    Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
    Me.UltraTabPageControl8.Size = New System.Drawing.Size(724, 399)
    '
    'sctlSetSklady
    '
    Me.BackColor = System.Drawing.Color.White
    Me.Controls.Add(Me.set_Sklady_Fill_Panel)
    Me.Name = "sctlSetSklady"
    Me.Size = New System.Drawing.Size(736, 444)
    CType(Me.CboReklamace, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CboNeobjednane, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CboPoskozene, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CboNedodane, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CboSklad_Material, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CboSklad_Zbozi, System.ComponentModel.ISupportInitialize).EndInit()
    Me.set_Sklady_Fill_Panel.ResumeLayout(False)
    CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkPrevodChyb, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.chkAllowToOtherStocks, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
    Me.tbPhones_Customer.ResumeLayout(False)
    Me.UltraTabPageControl6.ResumeLayout(False)
    Me.UltraTabPageControl8.ResumeLayout(False)
    Me.UltraTabPageControl8.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

End Class
End Namespace
