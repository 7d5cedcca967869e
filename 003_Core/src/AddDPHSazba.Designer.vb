<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AddDPHSazba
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
    Friend WithEvents AddDPHSazba_Fill_Panel As System.Windows.Forms.Panel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddDPHSazba))
        Me.TxtCislo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblDPHSazba = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.AddDPHSazba_Fill_Panel = New System.Windows.Forms.Panel
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddDPHSazba_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtCislo
        '
        Me.TxtCislo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.TxtCislo.Location = New System.Drawing.Point(158, 31)
        Me.TxtCislo.Name = "TxtCislo"
        Me.TxtCislo.Size = New System.Drawing.Size(52, 19)
        Me.TxtCislo.TabIndex = 303
        '
        'Label2
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.Label2.Appearance = Appearance1
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(148, 18)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Hodnota (%) :"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.TxtNazev.Location = New System.Drawing.Point(158, 6)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(174, 19)
        Me.TxtNazev.TabIndex = 300
        '
        'lblDPHSazba
        '
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblDPHSazba.Appearance = Appearance2
        Me.lblDPHSazba.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDPHSazba.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDPHSazba.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDPHSazba.Location = New System.Drawing.Point(8, 6)
        Me.lblDPHSazba.Name = "lblDPHSazba"
        Me.lblDPHSazba.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDPHSazba.Size = New System.Drawing.Size(148, 18)
        Me.lblDPHSazba.TabIndex = 299
        Me.lblDPHSazba.Text = "Název sazby DPH :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(268, 107)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 298
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance14
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(190, 107)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 297
        Me.BtnOK.Text = "Uložit"
        '
        'AddDPHSazba_Fill_Panel
        '
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.TxtCislo)
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.Label2)
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.TxtNazev)
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.lblDPHSazba)
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.BtnStorno)
        Me.AddDPHSazba_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.AddDPHSazba_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddDPHSazba_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AddDPHSazba_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.AddDPHSazba_Fill_Panel.Name = "AddDPHSazba_Fill_Panel"
        Me.AddDPHSazba_Fill_Panel.Size = New System.Drawing.Size(352, 144)
        Me.AddDPHSazba_Fill_Panel.TabIndex = 0
        '
        'AddDPHSazba
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(352, 144)
        Me.Controls.Add(Me.AddDPHSazba_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddDPHSazba"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sazba DPH"
        CType(Me.TxtCislo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddDPHSazba_Fill_Panel.ResumeLayout(False)
        Me.AddDPHSazba_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
