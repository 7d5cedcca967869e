<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Sklad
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

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Public WithEvents lblDPHSazba As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Synaptic_Podsklady1 As Core.Synaptic_Podsklady
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtEshopName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmEshopState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ShowFictiveStateOnShop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CboStredisko As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkViewOnEshop As Infragistics.Win.UltraWinEditors.UltraCheckEditor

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
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkViewOnEshop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CboStredisko = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEshopName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.nmEshopState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ShowFictiveStateOnShop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Synaptic_Podsklady1 = New Core.Synaptic_Podsklady()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.chkViewOnEshop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CboStredisko, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEshopName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmEshopState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShowFictiveStateOnShop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(565, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 286
        Me.BtnStorno.Tag = "<LS:1762#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance1
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(487, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 285
        Me.BtnOK.Tag = "<LS:1761#>"
        Me.BtnOK.Text = "Uložit"
        '
        'lblDPHSazba
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.lblDPHSazba.Appearance = Appearance2
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(13, 18)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(148, 18)
        Me.lblDPHSazba.TabIndex = 290
        Me.lblDPHSazba.Tag = "<LS:1756#>"
        Me.lblDPHSazba.Text = "Název skladu :"
        '
        'TxtNazev
        '
        Me.TxtNazev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtNazev.Location = New System.Drawing.Point(167, 16)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(361, 19)
        Me.TxtNazev.TabIndex = 291
        '
        'Label1
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance3
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(148, 18)
        Me.Label1.TabIndex = 292
        Me.Label1.Tag = "<LS:1758#>"
        Me.Label1.Text = "Účel skladu (poznámka) :"
        '
        'TxtCislo
        '
        Me.TxtCislo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtCislo.Location = New System.Drawing.Point(580, 15)
        Me.TxtCislo.Name = "TxtCislo"
        Me.TxtCislo.Size = New System.Drawing.Size(36, 19)
        Me.TxtCislo.TabIndex = 294
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance4
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(534, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 18)
        Me.Label2.TabIndex = 293
        Me.Label2.Tag = "<LS:1757#>"
        Me.Label2.Text = "Číslo :"
        '
        'TxtPopis
        '
        Me.TxtPopis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPopis.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtPopis.Location = New System.Drawing.Point(167, 60)
        Me.TxtPopis.Multiline = True
        Me.TxtPopis.Name = "TxtPopis"
        Me.TxtPopis.Size = New System.Drawing.Size(449, 52)
        Me.TxtPopis.TabIndex = 295
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraButton1.Location = New System.Drawing.Point(12, 10)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(72, 25)
        Me.UltraButton1.TabIndex = 306
        Me.UltraButton1.Tag = "<LS:1760#>"
        Me.UltraButton1.Text = "Archivace"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.UltraButton1)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 456)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(644, 44)
        Me.Panel8.TabIndex = 370
        '
        'UltraLabel6
        '
        Appearance5.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance5
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(644, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkViewOnEshop)
        Me.Panel1.Controls.Add(Me.CboStredisko)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtEshopName)
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Controls.Add(Me.nmEshopState)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Controls.Add(Me.ShowFictiveStateOnShop)
        Me.Panel1.Controls.Add(Me.lblDPHSazba)
        Me.Panel1.Controls.Add(Me.TxtNazev)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtPopis)
        Me.Panel1.Controls.Add(Me.TxtCislo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(644, 205)
        Me.Panel1.TabIndex = 371
        '
        'chkViewOnEshop
        '
        Me.chkViewOnEshop.Location = New System.Drawing.Point(167, 126)
        Me.chkViewOnEshop.Name = "chkViewOnEshop"
        Me.chkViewOnEshop.Size = New System.Drawing.Size(389, 19)
        Me.chkViewOnEshop.TabIndex = 379
        Me.chkViewOnEshop.Tag = ""
        Me.chkViewOnEshop.Text = "Zobrazit na eshopu"
        '
        'CboStredisko
        '
        Me.CboStredisko.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.CboStredisko.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.CboStredisko.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.CboStredisko.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.CboStredisko.Location = New System.Drawing.Point(167, 38)
        Me.CboStredisko.Name = "CboStredisko"
        Me.CboStredisko.Size = New System.Drawing.Size(449, 19)
        Me.CboStredisko.TabIndex = 378
        '
        'Label13
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance6
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(16, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 18)
        Me.Label13.TabIndex = 377
        Me.Label13.Tag = ""
        Me.Label13.Text = "Středisko:"
        '
        'txtEshopName
        '
        Me.txtEshopName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEshopName.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.txtEshopName.Location = New System.Drawing.Point(167, 151)
        Me.txtEshopName.Name = "txtEshopName"
        Me.txtEshopName.Size = New System.Drawing.Size(449, 19)
        Me.txtEshopName.TabIndex = 376
        '
        'UltraLabel2
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance7
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 151)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(148, 18)
        Me.UltraLabel2.TabIndex = 375
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Název pro eshop:"
        '
        'nmEshopState
        '
        Me.nmEshopState.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.nmEshopState.Location = New System.Drawing.Point(390, 174)
        Me.nmEshopState.Name = "nmEshopState"
        Me.nmEshopState.Size = New System.Drawing.Size(52, 19)
        Me.nmEshopState.TabIndex = 374
        '
        'UltraLabel1
        '
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance8
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(448, 174)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(35, 18)
        Me.UltraLabel1.TabIndex = 373
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "(MJ)"
        '
        'ShowFictiveStateOnShop
        '
        Me.ShowFictiveStateOnShop.Location = New System.Drawing.Point(167, 174)
        Me.ShowFictiveStateOnShop.Name = "ShowFictiveStateOnShop"
        Me.ShowFictiveStateOnShop.Size = New System.Drawing.Size(204, 19)
        Me.ShowFictiveStateOnShop.TabIndex = 372
        Me.ShowFictiveStateOnShop.Tag = ""
        Me.ShowFictiveStateOnShop.Text = "Simulovat fiktivní stav pro eshop"
        '
        'Synaptic_Podsklady1
        '
        Me.Synaptic_Podsklady1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Podsklady1.Location = New System.Drawing.Point(0, 205)
        Me.Synaptic_Podsklady1.Name = "Synaptic_Podsklady1"
        Me.Synaptic_Podsklady1.p_GridLabelBackColor = System.Drawing.SystemColors.Control
        Me.Synaptic_Podsklady1.p_GridLabelForeColor = System.Drawing.Color.Black
        Me.Synaptic_Podsklady1.p_GridLabelText = ""
        Me.Synaptic_Podsklady1.Size = New System.Drawing.Size(644, 251)
        Me.Synaptic_Podsklady1.TabIndex = 0
        '
        'Add_Sklad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(644, 500)
        Me.Controls.Add(Me.Synaptic_Podsklady1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 470)
        Me.Name = "Add_Sklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hlavní sklad"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.chkViewOnEshop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CboStredisko, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEshopName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmEshopState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShowFictiveStateOnShop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
