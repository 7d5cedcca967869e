<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Provereni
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CboProvereni = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Frm_Provereni_Fill_Panel = New System.Windows.Forms.Panel()
        Me.IxlezaCaption1 = New Core.IxlezaCaption()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.CboProvereni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frm_Provereni_Fill_Panel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'CboProvereni
        '
        Me.CboProvereni.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Optimized
        Me.CboProvereni.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CboProvereni.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboProvereni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.CboProvereni.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboProvereni.Location = New System.Drawing.Point(90, 48)
        Me.CboProvereni.MaxDropDownItems = 15
        Me.CboProvereni.Name = "CboProvereni"
        Me.CboProvereni.Size = New System.Drawing.Size(378, 19)
        Me.CboProvereni.TabIndex = 0
        Me.CboProvereni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(421, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:1999#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(343, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:1998#>"
        Me.BtnOK.Text = "Uložit"
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Appearance1.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance1
        Me.Label2.Location = New System.Drawing.Point(19, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 19)
        Me.Label2.TabIndex = 348
        Me.Label2.Tag = "<LS:1997#>"
        Me.Label2.Text = "Úroveň :"
        Me.Label2.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        '
        'Frm_Provereni_Fill_Panel
        '
        Me.Frm_Provereni_Fill_Panel.Controls.Add(Me.Label2)
        Me.Frm_Provereni_Fill_Panel.Controls.Add(Me.CboProvereni)
        Me.Frm_Provereni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.[Default]
        Me.Frm_Provereni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frm_Provereni_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.Frm_Provereni_Fill_Panel.Name = "Frm_Provereni_Fill_Panel"
        Me.Frm_Provereni_Fill_Panel.Size = New System.Drawing.Size(500, 118)
        Me.Frm_Provereni_Fill_Panel.TabIndex = 1
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Prověření uživatele"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.Description = "Nastavení stupně prověření pro přístup k neveřejným informacím. Podle nastaveného prověření má uživatel přístup k záznamům s tímto nebo nižším prověřením."
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Casual_Blue_Male_Secure
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(500, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 0
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 163)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(500, 44)
        Me.Panel8.TabIndex = 2
        '
        'UltraLabel6
        '
        Appearance2.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance2.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance2
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(500, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Frm_Provereni
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(500, 207)
        Me.Controls.Add(Me.Frm_Provereni_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Provereni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prověření uživatele"
        CType(Me.CboProvereni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frm_Provereni_Fill_Panel.ResumeLayout(False)
        Me.Frm_Provereni_Fill_Panel.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Frm_Provereni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CboProvereni As Infragistics.Win.UltraWinEditors.UltraComboEditor
End Class
