Namespace Setting.ActiveXControls
Partial Class sctlSetCallRecorder : Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnSettings = New Infragistics.Win.Misc.UltraButton()
        Me.cboCallRecorderType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.cboCallRecorderType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Appearance7.Image = Global.Core.My.Resources.Resources.Tool
        Me.btnSettings.Appearance = Appearance7
        Me.btnSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettings.Location = New System.Drawing.Point(307, 41)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowFocusRect = False
        Me.btnSettings.Size = New System.Drawing.Size(191, 23)
        Me.btnSettings.TabIndex = 114
        Me.btnSettings.Tag = "<LS:1562#>"
        Me.btnSettings.Text = "Nastavení nahrávacího zařízení"
        '
        'cboCallRecorderType
        '
        Me.cboCallRecorderType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboCallRecorderType.Location = New System.Drawing.Point(84, 43)
        Me.cboCallRecorderType.Name = "cboCallRecorderType"
        Me.cboCallRecorderType.Size = New System.Drawing.Size(217, 21)
        Me.cboCallRecorderType.TabIndex = 113
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(6, 50)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(64, 23)
        Me.UltraLabel2.TabIndex = 116
        Me.UltraLabel2.Tag = "<LS:1561#>"
        Me.UltraLabel2.Text = "Rozhraní :"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(3, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(590, 23)
        Me.UltraLabel1.TabIndex = 115
        Me.UltraLabel1.Tag = "<LS:1560#>"
        Me.UltraLabel1.Text = "Toto nastavení definuje pro modul NetCom Server jaké rozhraní má použít pro komuni" & _
            "kace s telefonní ústřednou"
        '
        'sctlSetCallRecorder
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.cboCallRecorderType)
        Me.Name = "sctlSetCallRecorder"
        Me.Size = New System.Drawing.Size(629, 304)
        CType(Me.cboCallRecorderType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboCallRecorderType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
