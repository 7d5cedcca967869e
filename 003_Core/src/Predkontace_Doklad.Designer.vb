<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Predkontace_Doklad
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
        Me.Ucet_DPH_DL = New AX_Predkontace()
        Me.Ucet_Zaklad_DL = New AX_Predkontace()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Ucet_DPH_MD = New AX_Predkontace()
        Me.Ucet_Zaklad_MD = New AX_Predkontace()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCenaCelkem = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCenaMJ = New Infragistics.Win.Misc.UltraLabel()
        Me.LblPredkontovano = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.BtnPredkontovat = New Infragistics.Win.Misc.UltraButton()
        Me.Predkontace_PolozkaDokladu_Fill_Panel = New System.Windows.Forms.Panel()
        Me.btnNastaveni = New Infragistics.Win.Misc.UltraButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Predkontace_PolozkaDokladu_Fill_Panel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ucet_DPH_DL
        '
        Me.Ucet_DPH_DL.isReadOnly = False
        Me.Ucet_DPH_DL.Location = New System.Drawing.Point(266, 62)
        Me.Ucet_DPH_DL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.Ucet_DPH_DL.Name = "Ucet_DPH_DL"
        Me.Ucet_DPH_DL.Size = New System.Drawing.Size(128, 22)
        Me.Ucet_DPH_DL.TabIndex = 60
        '
        'Ucet_Zaklad_DL
        '
        Me.Ucet_Zaklad_DL.isReadOnly = False
        Me.Ucet_Zaklad_DL.Location = New System.Drawing.Point(266, 38)
        Me.Ucet_Zaklad_DL.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.Ucet_Zaklad_DL.Name = "Ucet_Zaklad_DL"
        Me.Ucet_Zaklad_DL.Size = New System.Drawing.Size(128, 22)
        Me.Ucet_Zaklad_DL.TabIndex = 59
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Left"
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(268, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(126, 20)
        Me.Label2.TabIndex = 58
        Me.Label2.Tag = "<LS:388#>"
        Me.Label2.Text = "Strana DL :"
        '
        'Ucet_DPH_MD
        '
        Me.Ucet_DPH_MD.isReadOnly = False
        Me.Ucet_DPH_MD.Location = New System.Drawing.Point(136, 62)
        Me.Ucet_DPH_MD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.Ucet_DPH_MD.Name = "Ucet_DPH_MD"
        Me.Ucet_DPH_MD.Size = New System.Drawing.Size(128, 22)
        Me.Ucet_DPH_MD.TabIndex = 57
        '
        'Ucet_Zaklad_MD
        '
        Me.Ucet_Zaklad_MD.isReadOnly = False
        Me.Ucet_Zaklad_MD.Location = New System.Drawing.Point(136, 38)
        Me.Ucet_Zaklad_MD.Mode = AX_Predkontace.ViewMode.Syntetic_Anylytic
        Me.Ucet_Zaklad_MD.Name = "Ucet_Zaklad_MD"
        Me.Ucet_Zaklad_MD.Size = New System.Drawing.Size(128, 22)
        Me.Ucet_Zaklad_MD.TabIndex = 56
        '
        'Label1
        '
        Appearance2.TextHAlignAsString = "Left"
        Me.Label1.Appearance = Appearance2
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(138, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(126, 20)
        Me.Label1.TabIndex = 55
        Me.Label1.Tag = "<LS:387#>"
        Me.Label1.Text = "Strana MD :"
        '
        'lblCenaCelkem
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.lblCenaCelkem.Appearance = Appearance3
        Me.lblCenaCelkem.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCenaCelkem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCenaCelkem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCenaCelkem.Location = New System.Drawing.Point(12, 62)
        Me.lblCenaCelkem.Name = "lblCenaCelkem"
        Me.lblCenaCelkem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCenaCelkem.Size = New System.Drawing.Size(122, 22)
        Me.lblCenaCelkem.TabIndex = 39
        Me.lblCenaCelkem.Tag = "<LS:390#>"
        Me.lblCenaCelkem.Text = "DPH :"
        '
        'lblCenaMJ
        '
        Appearance4.TextHAlignAsString = "Right"
        Me.lblCenaMJ.Appearance = Appearance4
        Me.lblCenaMJ.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCenaMJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCenaMJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCenaMJ.Location = New System.Drawing.Point(12, 38)
        Me.lblCenaMJ.Name = "lblCenaMJ"
        Me.lblCenaMJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCenaMJ.Size = New System.Drawing.Size(122, 22)
        Me.lblCenaMJ.TabIndex = 37
        Me.lblCenaMJ.Tag = "<LS:389#>"
        Me.lblCenaMJ.Text = "Základ daně :"
        '
        'LblPredkontovano
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Tahoma"
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblPredkontovano.Appearance = Appearance5
        Me.LblPredkontovano.Location = New System.Drawing.Point(138, 138)
        Me.LblPredkontovano.Name = "LblPredkontovano"
        Me.LblPredkontovano.Size = New System.Drawing.Size(278, 18)
        Me.LblPredkontovano.TabIndex = 2
        Me.LblPredkontovano.Text = "---"
        '
        'Label3
        '
        Appearance6.FontData.Name = "Tahoma"
        Appearance6.TextHAlignAsString = "Right"
        Appearance6.TextVAlignAsString = "Middle"
        Me.Label3.Appearance = Appearance6
        Me.Label3.Location = New System.Drawing.Point(30, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Tag = "<LS:391#>"
        Me.Label3.Text = "Předkontace :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(360, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 12
        Me.BtnStorno.Tag = "<LS:395#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = My.Resources.Save
        Me.BtnOK.Appearance = Appearance7
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(282, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 10
        Me.BtnOK.Tag = "<LS:394#>"
        Me.BtnOK.Text = "Uložit"
        '
        'BtnPredkontovat
        '
        Me.BtnPredkontovat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnPredkontovat.Location = New System.Drawing.Point(9, 9)
        Me.BtnPredkontovat.Name = "BtnPredkontovat"
        Me.BtnPredkontovat.Size = New System.Drawing.Size(88, 25)
        Me.BtnPredkontovat.TabIndex = 306
        Me.BtnPredkontovat.Tag = "<LS:392#>"
        Me.BtnPredkontovat.Text = "Navrhnout"
        '
        'Predkontace_PolozkaDokladu_Fill_Panel
        '
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Ucet_DPH_DL)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.LblPredkontovano)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Ucet_Zaklad_DL)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Label3)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Label2)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Ucet_DPH_MD)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Ucet_Zaklad_MD)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.lblCenaMJ)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.Label1)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Controls.Add(Me.lblCenaCelkem)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Name = "Predkontace_PolozkaDokladu_Fill_Panel"
        Me.Predkontace_PolozkaDokladu_Fill_Panel.Size = New System.Drawing.Size(440, 174)
        Me.Predkontace_PolozkaDokladu_Fill_Panel.TabIndex = 0
        '
        'btnNastaveni
        '
        Me.btnNastaveni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Options_16
        Me.btnNastaveni.Appearance = Appearance8
        Me.btnNastaveni.Location = New System.Drawing.Point(103, 9)
        Me.btnNastaveni.Name = "btnNastaveni"
        Me.btnNastaveni.Size = New System.Drawing.Size(88, 25)
        Me.btnNastaveni.TabIndex = 307
        Me.btnNastaveni.Tag = "<LS:393#>"
        Me.btnNastaveni.Text = "Nastavení"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.btnNastaveni)
        Me.Panel2.Controls.Add(Me.BtnStorno)
        Me.Panel2.Controls.Add(Me.BtnPredkontovat)
        Me.Panel2.Controls.Add(Me.BtnOK)
        Me.Panel2.Controls.Add(Me.UltraLabel6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 174)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 44)
        Me.Panel2.TabIndex = 381
        '
        'UltraLabel6
        '
        Appearance9.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance9.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance9
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(440, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Predkontace_Doklad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(440, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.Predkontace_PolozkaDokladu_Fill_Panel)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Predkontace_Doklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Předkontace dokladu"
        Me.Predkontace_PolozkaDokladu_Fill_Panel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblCenaCelkem As Infragistics.Win.Misc.UltraLabel
    Public WithEvents lblCenaMJ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Ucet_Zaklad_MD As AX_Predkontace
    Friend WithEvents Ucet_DPH_MD As AX_Predkontace
    Friend WithEvents Ucet_Zaklad_DL As AX_Predkontace
    Friend WithEvents Ucet_DPH_DL As AX_Predkontace
    Friend WithEvents Label3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents LblPredkontovano As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Predkontace_PolozkaDokladu_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents btnNastaveni As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnPredkontovat As Infragistics.Win.Misc.UltraButton

End Class
