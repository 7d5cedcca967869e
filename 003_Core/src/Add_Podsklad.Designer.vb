Partial Class Add_Podsklad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtPopis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TxtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.ChkLockTransfer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ShowFictiveStateOnShop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.nmEshopState = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEshopName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkViewOnEshop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkLockTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShowFictiveStateOnShop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmEshopState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.txtEshopName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkViewOnEshop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPopis
        '
        Me.TxtPopis.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtPopis.Location = New System.Drawing.Point(162, 43)
        Me.TxtPopis.Name = "TxtPopis"
        Me.TxtPopis.Size = New System.Drawing.Size(276, 19)
        Me.TxtPopis.TabIndex = 304
        '
        'TxtCislo
        '
        Me.TxtCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtCislo.Location = New System.Drawing.Point(386, 21)
        Me.TxtCislo.Name = "TxtCislo"
        Me.TxtCislo.Size = New System.Drawing.Size(52, 19)
        Me.TxtCislo.TabIndex = 303
        '
        'Label2
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(340, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(44, 18)
        Me.Label2.TabIndex = 302
        Me.Label2.Tag = "<LS:1721#>"
        Me.Label2.Text = "Číslo :"
        '
        'Label1
        '
        Appearance18.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance18
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(148, 18)
        Me.Label1.TabIndex = 301
        Me.Label1.Tag = "<LS:1722#>"
        Me.Label1.Text = "Účel skladu (poznámka) :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtNazev.Location = New System.Drawing.Point(162, 21)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(174, 19)
        Me.TxtNazev.TabIndex = 300
        '
        'lblDPHSazba
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.lblDPHSazba.Appearance = Appearance15
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(12, 21)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(148, 18)
        Me.lblDPHSazba.TabIndex = 299
        Me.lblDPHSazba.Tag = "<LS:1720#>"
        Me.lblDPHSazba.Text = "Název skladu :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(414, 9)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 298
        Me.BtnStorno.Tag = "<LS:1726#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance6
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(338, 9)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 297
        Me.BtnOK.Tag = "<LS:1725#>"
        Me.BtnOK.Text = "Uložit"
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraButton1.Location = New System.Drawing.Point(12, 9)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(72, 25)
        Me.UltraButton1.TabIndex = 305
        Me.UltraButton1.Tag = "<LS:1724#>"
        Me.UltraButton1.Text = "Archivace"
        '
        'ChkLockTransfer
        '
        Me.ChkLockTransfer.Location = New System.Drawing.Point(162, 65)
        Me.ChkLockTransfer.Name = "ChkLockTransfer"
        Me.ChkLockTransfer.Size = New System.Drawing.Size(276, 22)
        Me.ChkLockTransfer.TabIndex = 306
        Me.ChkLockTransfer.Tag = "<LS:1723#>"
        Me.ChkLockTransfer.Text = "Zakázat individuální převody"
        '
        'ShowFictiveStateOnShop
        '
        Me.ShowFictiveStateOnShop.Location = New System.Drawing.Point(162, 159)
        Me.ShowFictiveStateOnShop.Name = "ShowFictiveStateOnShop"
        Me.ShowFictiveStateOnShop.Size = New System.Drawing.Size(204, 19)
        Me.ShowFictiveStateOnShop.TabIndex = 307
        Me.ShowFictiveStateOnShop.Tag = ""
        Me.ShowFictiveStateOnShop.Text = "Simulovat fiktivní stav pro eshop"
        '
        'nmEshopState
        '
        Me.nmEshopState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.nmEshopState.Location = New System.Drawing.Point(385, 159)
        Me.nmEshopState.Name = "nmEshopState"
        Me.nmEshopState.Size = New System.Drawing.Size(52, 19)
        Me.nmEshopState.TabIndex = 309
        '
        'UltraLabel1
        '
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance7
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(443, 159)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(35, 18)
        Me.UltraLabel1.TabIndex = 308
        Me.UltraLabel1.Tag = ""
        Me.UltraLabel1.Text = "(MJ)"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.UltraLabel6)
        Me.Panel8.Controls.Add(Me.BtnStorno)
        Me.Panel8.Controls.Add(Me.BtnOK)
        Me.Panel8.Controls.Add(Me.UltraButton1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 209)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(494, 44)
        Me.Panel8.TabIndex = 369
        '
        'UltraLabel6
        '
        Appearance13.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Me.UltraLabel6.Appearance = Appearance13
        Me.UltraLabel6.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel6.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(494, 1)
        Me.UltraLabel6.TabIndex = 9
        Me.UltraLabel6.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtEshopName
        '
        Me.txtEshopName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.txtEshopName.Location = New System.Drawing.Point(161, 136)
        Me.txtEshopName.Name = "txtEshopName"
        Me.txtEshopName.Size = New System.Drawing.Size(276, 19)
        Me.txtEshopName.TabIndex = 371
        '
        'UltraLabel2
        '
        Appearance12.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance12
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(11, 136)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(148, 18)
        Me.UltraLabel2.TabIndex = 370
        Me.UltraLabel2.Tag = ""
        Me.UltraLabel2.Text = "Název pro eshop:"
        '
        'chkViewOnEshop
        '
        Me.chkViewOnEshop.Location = New System.Drawing.Point(162, 111)
        Me.chkViewOnEshop.Name = "chkViewOnEshop"
        Me.chkViewOnEshop.Size = New System.Drawing.Size(275, 19)
        Me.chkViewOnEshop.TabIndex = 380
        Me.chkViewOnEshop.Tag = ""
        Me.chkViewOnEshop.Text = "Zobrazit na eshopu"
        '
        'Add_Podsklad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(494, 253)
        Me.Controls.Add(Me.chkViewOnEshop)
        Me.Controls.Add(Me.txtEshopName)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.nmEshopState)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.ShowFictiveStateOnShop)
        Me.Controls.Add(Me.ChkLockTransfer)
        Me.Controls.Add(Me.TxtPopis)
        Me.Controls.Add(Me.TxtCislo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.lblDPHSazba)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Add_Podsklad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Podsklad"
        CType(Me.TxtPopis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkLockTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShowFictiveStateOnShop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmEshopState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.txtEshopName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkViewOnEshop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ShowFictiveStateOnShop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nmEshopState As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEshopName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkViewOnEshop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents TxtPopis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Public WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents lblDPHSazba As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChkLockTransfer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
