Namespace Setting.ActiveXControls
Partial Class sctlNastaveniImportuStavuSkladu
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnSettings = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDodavatel = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cboDodavatel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Appearance1.Image = Global.Core.My.Resources.Resources.Tool
        Me.btnSettings.Appearance = Appearance1
        Me.btnSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettings.Location = New System.Drawing.Point(307, 45)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowFocusRect = False
        Me.btnSettings.Size = New System.Drawing.Size(139, 23)
        Me.btnSettings.TabIndex = 116
        Me.btnSettings.Tag = "<LS:1798#>"
        Me.btnSettings.Text = "Nastavení importu"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(15, 54)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel2.TabIndex = 115
        Me.UltraLabel2.Tag = "<LS:1797#>"
        Me.UltraLabel2.Text = "Dodavatel :"
        '
        'cboDodavatel
        '
        Me.cboDodavatel.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDodavatel.Location = New System.Drawing.Point(84, 47)
        Me.cboDodavatel.Name = "cboDodavatel"
        Me.cboDodavatel.Size = New System.Drawing.Size(217, 21)
        Me.cboDodavatel.TabIndex = 114
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(590, 23)
        Me.UltraLabel1.TabIndex = 113
        Me.UltraLabel1.Tag = "<LS:1796#>"
        Me.UltraLabel1.Text = "Toto nastavení definuje konfiguraci importu aktualnich stavů dodavatelů"
        '
        'sctlNastaveniImportuStavuSkladu
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.cboDodavatel)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "sctlNastaveniImportuStavuSkladu"
        Me.Size = New System.Drawing.Size(642, 333)
        CType(Me.cboDodavatel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboDodavatel As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
