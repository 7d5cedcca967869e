Namespace Setting.ActiveXControls.EditForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addMzdaSkupina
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.nmCastkaHodnoceni = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me.InboxControlStyler1 = New Infragistics.Win.AppStyling.Runtime.InboxControlStyler(Me.components)
        Me.addMzdaSkupina_Fill_Panel = New System.Windows.Forms.Panel
        Me.btnCopy = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.Label5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.tbPhones_Customer = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SctlMzdyPolozky1 = New Core.Setting.ActiveXControls.EditForms.sctlMzdyPolozky
        Me.SctlMzdaHodnoceni1 = New Core.Setting.ActiveXControls.EditForms.sctlMzdaHodnoceni
        Me.Panel1.SuspendLayout()
        CType(Me.nmCastkaHodnoceni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.addMzdaSkupina_Fill_Panel.SuspendLayout()
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPhones_Customer.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.nmCastkaHodnoceni)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(276, 328)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel1.TabIndex = 1
        '
        'nmCastkaHodnoceni
        '
        Me.nmCastkaHodnoceni.FormatString = "# ### ##0.00"
        Me.nmCastkaHodnoceni.Location = New System.Drawing.Point(176, 36)
        Me.nmCastkaHodnoceni.MaskInput = "nnnnnn"
        Me.nmCastkaHodnoceni.MinValue = 0
        Me.nmCastkaHodnoceni.Name = "nmCastkaHodnoceni"
        Me.nmCastkaHodnoceni.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Decimal]
        Me.nmCastkaHodnoceni.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmCastkaHodnoceni.Size = New System.Drawing.Size(83, 21)
        Me.nmCastkaHodnoceni.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 46)
        Me.InboxControlStyler1.SetStyleSettings(Me.Label1, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Maximální částka pro hodnocení na jednoho zaměstnance :"
        '
        'addMzdaSkupina_Fill_Panel
        '
        Me.addMzdaSkupina_Fill_Panel.Controls.Add(Me.tbPhones_Customer)
        Me.addMzdaSkupina_Fill_Panel.Controls.Add(Me.Panel2)
        Me.addMzdaSkupina_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.addMzdaSkupina_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.addMzdaSkupina_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.addMzdaSkupina_Fill_Panel.Name = "addMzdaSkupina_Fill_Panel"
        Me.addMzdaSkupina_Fill_Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.addMzdaSkupina_Fill_Panel.Size = New System.Drawing.Size(771, 473)
        Me.InboxControlStyler1.SetStyleSettings(Me.addMzdaSkupina_Fill_Panel, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.addMzdaSkupina_Fill_Panel.TabIndex = 0
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(10, 8)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.ShowOutline = False
        Me.btnCopy.Size = New System.Drawing.Size(157, 28)
        Me.btnCopy.TabIndex = 311
        Me.btnCopy.Text = "Kopírovat z jiné skupiny"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(613, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 308
        Me.BtnOK.Text = "Uložit"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(690, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 309
        Me.BtnStorno.Text = "Zavřít"
        '
        'UltraLabel1
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(9, 34)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(72, 18)
        Me.UltraLabel1.TabIndex = 310
        Me.UltraLabel1.Text = "Popis :"
        '
        'Label5
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label5.Appearance = Appearance2
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(9, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 18)
        Me.Label5.TabIndex = 309
        Me.Label5.Text = "Název :"
        '
        'txtPopis
        '
        Me.txtPopis.AcceptsReturn = True
        Me.txtPopis.AcceptsTab = True
        Me.txtPopis.Location = New System.Drawing.Point(87, 34)
        Me.txtPopis.Multiline = True
        Me.txtPopis.Name = "txtPopis"
        Me.txtPopis.Size = New System.Drawing.Size(427, 58)
        Me.txtPopis.TabIndex = 1
        '
        'txtNazev
        '
        Me.txtNazev.Location = New System.Drawing.Point(87, 7)
        Me.txtNazev.Name = "txtNazev"
        Me.txtNazev.Size = New System.Drawing.Size(427, 21)
        Me.txtNazev.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Controls.Add(Me.btnCopy)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 473)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(771, 44)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel8, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel8.TabIndex = 370
        '
        'UltraLabel6
        '
        Appearance15.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance15.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraLabel6.Appearance = Appearance15
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(771, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tbPhones_Customer
        '
        Me.tbPhones_Customer.AccessibleName = ""
        Appearance14.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalTopLeftFocused
        Appearance14.BorderColor = System.Drawing.Color.DarkGray
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.FontData.Name = "Tahoma"
        Me.tbPhones_Customer.ActiveTabAppearance = Appearance14
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.tbPhones_Customer.Appearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Me.tbPhones_Customer.ClientAreaAppearance = Appearance4
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl6)
        Me.tbPhones_Customer.Controls.Add(Me.UltraTabPageControl3)
        Me.tbPhones_Customer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbPhones_Customer.Location = New System.Drawing.Point(5, 105)
        Me.tbPhones_Customer.Name = "tbPhones_Customer"
        Me.tbPhones_Customer.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tbPhones_Customer.Size = New System.Drawing.Size(761, 363)
        Me.tbPhones_Customer.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.tbPhones_Customer.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Excel2007
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Me.tbPhones_Customer.TabHeaderAreaAppearance = Appearance5
        Me.tbPhones_Customer.TabIndex = 416
        Me.tbPhones_Customer.TabPadding = New System.Drawing.Size(2, 8)
        UltraTab1.Key = "HomePage"
        UltraTab1.TabPage = Me.UltraTabPageControl6
        UltraTab1.Text = "Složky návrhu mzdy"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Parametry osobního hodnocení"
        Me.tbPhones_Customer.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.tbPhones_Customer.UseAppStyling = False
        Me.tbPhones_Customer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.tbPhones_Customer.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(759, 328)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(701, 285)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.SctlMzdyPolozky1)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(1, 34)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(759, 328)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.SctlMzdaHodnoceni1)
        Me.UltraTabPageControl3.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(759, 328)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel1)
        Me.Panel2.Controls.Add(Me.txtNazev)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtPopis)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(761, 100)
        Me.InboxControlStyler1.SetStyleSettings(Me.Panel2, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Panel2.TabIndex = 417
        '
        'SctlMzdyPolozky1
        '
        Me.SctlMzdyPolozky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlMzdyPolozky1.Location = New System.Drawing.Point(0, 0)
        Me.SctlMzdyPolozky1.Name = "SctlMzdyPolozky1"
        Me.SctlMzdyPolozky1.Size = New System.Drawing.Size(759, 328)
        Me.SctlMzdyPolozky1.TabIndex = 0
        '
        'SctlMzdaHodnoceni1
        '
        Me.SctlMzdaHodnoceni1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlMzdaHodnoceni1.Location = New System.Drawing.Point(276, 0)
        Me.SctlMzdaHodnoceni1.Name = "SctlMzdaHodnoceni1"
        Me.SctlMzdaHodnoceni1.Size = New System.Drawing.Size(483, 328)
        Me.SctlMzdaHodnoceni1.TabIndex = 0
        '
        'addMzdaSkupina
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(771, 517)
        Me.Controls.Add(Me.addMzdaSkupina_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "addMzdaSkupina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.InboxControlStyler1.SetStyleSettings(Me, New Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.[Default]))
        Me.Text = "Mzdová skupina"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nmCastkaHodnoceni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InboxControlStyler1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.addMzdaSkupina_Fill_Panel.ResumeLayout(False)
        CType(Me.txtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.tbPhones_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPhones_Customer.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InboxControlStyler1 As Infragistics.Win.AppStyling.Runtime.InboxControlStyler
    Friend WithEvents addMzdaSkupina_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents SctlMzdyPolozky1 As Core.Setting.ActiveXControls.EditForms.sctlMzdyPolozky
    Friend WithEvents btnCopy As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SctlMzdaHodnoceni1 As Core.Setting.ActiveXControls.EditForms.sctlMzdaHodnoceni
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents nmCastkaHodnoceni As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbPhones_Customer As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage4 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
End Namespace
