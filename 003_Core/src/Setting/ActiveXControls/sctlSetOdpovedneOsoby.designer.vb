Namespace Setting.ActiveXControls
Partial Class sctlSetOdpovedneOsoby
    Inherits System.Windows.Forms.UserControl

    'Do not make changes to this method with the code editor. 
    'Use the designer instead.
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.cboOsobaZaUcetniPripad = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cboOsobaZaZauctovaniDokladu = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        CType(Me.cboOsobaZaUcetniPripad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOsobaZaZauctovaniDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 39)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(191, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Osoba odpovědná za účetní případ :"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 68)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(220, 23)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Text = "Osoba odpovědná za zaúčtování dokladu :"
        '
        'cboOsobaZaUcetniPripad
        '
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.cboOsobaZaUcetniPripad.Appearance = Appearance1
        Me.cboOsobaZaUcetniPripad.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboOsobaZaUcetniPripad.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboOsobaZaUcetniPripad.Location = New System.Drawing.Point(231, 36)
        Me.cboOsobaZaUcetniPripad.Name = "cboOsobaZaUcetniPripad"
        Me.cboOsobaZaUcetniPripad.Size = New System.Drawing.Size(216, 19)
        Me.cboOsobaZaUcetniPripad.TabIndex = 2
        '
        'cboOsobaZaZauctovaniDokladu
        '
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.cboOsobaZaZauctovaniDokladu.Appearance = Appearance2
        Me.cboOsobaZaZauctovaniDokladu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboOsobaZaZauctovaniDokladu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.cboOsobaZaZauctovaniDokladu.Location = New System.Drawing.Point(231, 66)
        Me.cboOsobaZaZauctovaniDokladu.Name = "cboOsobaZaZauctovaniDokladu"
        Me.cboOsobaZaZauctovaniDokladu.Size = New System.Drawing.Size(216, 19)
        Me.cboOsobaZaZauctovaniDokladu.TabIndex = 3
        '
        'sctlSetOdpovedneOsoby
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.cboOsobaZaZauctovaniDokladu)
        Me.Controls.Add(Me.cboOsobaZaUcetniPripad)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "sctlSetOdpovedneOsoby"
        Me.Size = New System.Drawing.Size(459, 273)
        CType(Me.cboOsobaZaUcetniPripad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOsobaZaZauctovaniDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboOsobaZaUcetniPripad As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboOsobaZaZauctovaniDokladu As Infragistics.Win.UltraWinEditors.UltraComboEditor

End Class
End Namespace
