<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddDPHCleneni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TxtCislo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents lblDPHSazba As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.txtRadekVstup = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtRadekVystup = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.chkDPHVstup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkDPHVystup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.AddDPHCleneni_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRadekVstup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRadekVystup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddDPHCleneni_Fill_Panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtCislo
        '
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.TxtCislo.Appearance = Appearance12
        Me.TxtCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtCislo.Location = New System.Drawing.Point(204, 35)
        Me.TxtCislo.Name = "TxtCislo"
        Me.TxtCislo.Size = New System.Drawing.Size(52, 19)
        Me.TxtCislo.TabIndex = 303
        '
        'Label2
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance6
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(190, 18)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Hodnota (%) :"
        '
        'TxtNazev
        '
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.TxtNazev.Appearance = Appearance14
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNazev.Location = New System.Drawing.Point(204, 12)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(357, 19)
        Me.TxtNazev.TabIndex = 300
        '
        'lblDPHSazba
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.lblDPHSazba.Appearance = Appearance3
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(12, 12)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(190, 18)
        Me.lblDPHSazba.TabIndex = 299
        Me.lblDPHSazba.Text = "Název :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(506, 10)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 298
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(428, 10)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 297
        Me.BtnOK.Text = "Uložit"
        '
        'txtRadekVstup
        '
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.txtRadekVstup.Appearance = Appearance4
        Me.txtRadekVstup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtRadekVstup.Location = New System.Drawing.Point(204, 87)
        Me.txtRadekVstup.Name = "txtRadekVstup"
        Me.txtRadekVstup.Size = New System.Drawing.Size(52, 19)
        Me.txtRadekVstup.TabIndex = 305
        '
        'UltraLabel1
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 88)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel1.Size = New System.Drawing.Size(190, 18)
        Me.UltraLabel1.TabIndex = 304
        Me.UltraLabel1.Text = "Řádek přiznání (na vstupu) :"
        '
        'TxtRadekVystup
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.TxtRadekVystup.Appearance = Appearance1
        Me.TxtRadekVystup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtRadekVystup.Location = New System.Drawing.Point(204, 135)
        Me.TxtRadekVystup.Name = "TxtRadekVystup"
        Me.TxtRadekVystup.Size = New System.Drawing.Size(52, 19)
        Me.TxtRadekVystup.TabIndex = 307
        '
        'UltraLabel2
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 136)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraLabel2.Size = New System.Drawing.Size(190, 18)
        Me.UltraLabel2.TabIndex = 306
        Me.UltraLabel2.Text = "Řádek přiznání (na výstupu) :"
        '
        'chkDPHVstup
        '
        Me.chkDPHVstup.Location = New System.Drawing.Point(204, 61)
        Me.chkDPHVstup.Name = "chkDPHVstup"
        Me.chkDPHVstup.Size = New System.Drawing.Size(174, 20)
        Me.chkDPHVstup.TabIndex = 308
        Me.chkDPHVstup.Text = "Uplatnit na vstupu"
        '
        'chkDPHVystup
        '
        Me.chkDPHVystup.Location = New System.Drawing.Point(204, 110)
        Me.chkDPHVystup.Name = "chkDPHVystup"
        Me.chkDPHVystup.Size = New System.Drawing.Size(174, 20)
        Me.chkDPHVystup.TabIndex = 309
        Me.chkDPHVystup.Text = "Uplatnit na výstupu"
        '
        'AddDPHCleneni_Fill_Panel
        '
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.chkDPHVystup)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.chkDPHVstup)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.TxtRadekVystup)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.txtRadekVstup)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.TxtCislo)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.Label2)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.TxtNazev)
        Me.AddDPHCleneni_Fill_Panel.Controls.Add(Me.lblDPHSazba)
        Me.AddDPHCleneni_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddDPHCleneni_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddDPHCleneni_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.AddDPHCleneni_Fill_Panel.Name = "AddDPHCleneni_Fill_Panel"
        Me.AddDPHCleneni_Fill_Panel.Size = New System.Drawing.Size(587, 180)
        Me.AddDPHCleneni_Fill_Panel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.UltraLabel3)
        Me.Panel1.Controls.Add(Me.BtnStorno)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 180)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(587, 44)
        Me.Panel1.TabIndex = 369
        '
        'UltraLabel3
        '
        Appearance13.BackColor = System.Drawing.Color.DeepSkyBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraLabel3.Appearance = Appearance13
        Me.UltraLabel3.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(587, 1)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.TextRenderingMode = Infragistics.Win.TextRenderingMode.[Default]
        Me.UltraLabel3.UseAppStyling = True
        Me.UltraLabel3.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraLabel3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'AddDPHCleneni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(587, 224)
        Me.Controls.Add(Me.AddDPHCleneni_Fill_Panel)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddDPHCleneni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Členění DPH"
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRadekVstup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRadekVystup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddDPHCleneni_Fill_Panel.ResumeLayout(False)
        Me.AddDPHCleneni_Fill_Panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtRadekVstup As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtRadekVystup As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Public WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkDPHVstup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDPHVystup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AddDPHCleneni_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
End Class
