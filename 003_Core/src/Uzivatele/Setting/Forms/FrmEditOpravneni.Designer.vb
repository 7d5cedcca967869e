Namespace Uzivatele.Setting.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditOpravneni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FrmEditOpravneni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents IxlezaCaption1 As Core.IxlezaCaption
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Synaptic_Opravneni_Editor1 As Core.Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditOpravneni))
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.FrmEditOpravneni_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.Synaptic_Opravneni_Editor1 = New Core.Uzivatele.Setting.ActiveXControls.sctlEditorOpravneni
        Me.IxlezaCaption1 = New Core.IxlezaCaption
        Me.FrmEditOpravneni_Fill_Panel.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(681, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.ShowOutline = False
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 1
        Me.BtnStorno.Tag = "<LS:1921#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(603, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.ShowOutline = False
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Tag = "<LS:1920#>"
        Me.BtnOK.Text = "Uložit"
        '
        'FrmEditOpravneni_Fill_Panel
        '
        Me.FrmEditOpravneni_Fill_Panel.Controls.Add(Me.Synaptic_Opravneni_Editor1)
        Me.FrmEditOpravneni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmEditOpravneni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmEditOpravneni_Fill_Panel.Location = New System.Drawing.Point(0, 45)
        Me.FrmEditOpravneni_Fill_Panel.Name = "FrmEditOpravneni_Fill_Panel"
        Me.FrmEditOpravneni_Fill_Panel.Size = New System.Drawing.Size(763, 490)
        Me.FrmEditOpravneni_Fill_Panel.TabIndex = 0
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 535)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(763, 44)
        Me.Panel8.TabIndex = 1
        '
        'UltraLabel6
        '
        Appearance27.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance27.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance27
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(763, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Synaptic_Opravneni_Editor1
        '
        Me.Synaptic_Opravneni_Editor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Opravneni_Editor1.Location = New System.Drawing.Point(0, 0)
        Me.Synaptic_Opravneni_Editor1.Name = "Synaptic_Opravneni_Editor1"
        Me.Synaptic_Opravneni_Editor1.Size = New System.Drawing.Size(763, 490)
        Me.Synaptic_Opravneni_Editor1.TabIndex = 0
        '
        'IxlezaCaption1
        '
        Me.IxlezaCaption1.AutoSearch = False
        Me.IxlezaCaption1.Caption = "Nastavení přístupových práv"
        Me.IxlezaCaption1.DateFromChecked = False
        Me.IxlezaCaption1.DateToChecked = False
        Me.IxlezaCaption1.DefaultSearchMode = Core.Enums.MetodaHledani.Kdekoli
        Me.IxlezaCaption1.Description = "Zde můžete nastavit přístupová práva uživatele. Práva, které uživatel dědí z nas" & _
            "tavení skupiny nelze měnit."
        Me.IxlezaCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.IxlezaCaption1.Image = My.Resources.Resources.Secure2
        Me.IxlezaCaption1.Location = New System.Drawing.Point(0, 0)
        Me.IxlezaCaption1.Name = "IxlezaCaption1"
        Me.IxlezaCaption1.SearchText = ""
        Me.IxlezaCaption1.Size = New System.Drawing.Size(763, 45)
        Me.IxlezaCaption1.StartDateRange = Core.IxlezaCaption.StartDateRanges.LastDay
        Me.IxlezaCaption1.TabIndex = 0
        Me.IxlezaCaption1.ViewBackButtonControl = False
        Me.IxlezaCaption1.ViewCaption = True
        Me.IxlezaCaption1.ViewDate = False
        Me.IxlezaCaption1.ViewDateCheck = False
        Me.IxlezaCaption1.ViewFormControlButtons = False
        Me.IxlezaCaption1.ViewImage = True
        Me.IxlezaCaption1.ViewRefreshButton = False
        Me.IxlezaCaption1.ViewSearch = False
        Me.IxlezaCaption1.ViewSearchOptions = False
        '
        'FrmEditOpravneni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(763, 579)
        Me.Controls.Add(Me.FrmEditOpravneni_Fill_Panel)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.IxlezaCaption1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmEditOpravneni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nastavení přístupových práv"
        Me.FrmEditOpravneni_Fill_Panel.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
