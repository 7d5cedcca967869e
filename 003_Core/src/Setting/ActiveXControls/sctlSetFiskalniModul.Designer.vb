Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetFiskalniModul
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnSettings = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.cboModulType = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkUseFiskal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.cboModulType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseFiskal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSettings
        '
        Appearance1.Image = Global.Core.My.Resources.Resources.Tool
        Me.btnSettings.Appearance = Appearance1
        Me.btnSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettings.Location = New System.Drawing.Point(353, 55)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowFocusRect = False
        Me.btnSettings.Size = New System.Drawing.Size(131, 23)
        Me.btnSettings.TabIndex = 117
        Me.btnSettings.Text = "Nastavení modulu"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 61)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(132, 17)
        Me.UltraLabel1.TabIndex = 116
        Me.UltraLabel1.Text = "Typ fiskálního modulu"
        '
        'cboModulType
        '
        Me.cboModulType.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboModulType.Location = New System.Drawing.Point(150, 57)
        Me.cboModulType.Name = "cboModulType"
        Me.cboModulType.Size = New System.Drawing.Size(197, 21)
        Me.cboModulType.TabIndex = 115
        '
        'chkUseFiskal
        '
        Me.chkUseFiskal.Location = New System.Drawing.Point(12, 16)
        Me.chkUseFiskal.Name = "chkUseFiskal"
        Me.chkUseFiskal.Size = New System.Drawing.Size(287, 20)
        Me.chkUseFiskal.TabIndex = 114
        Me.chkUseFiskal.Text = "Na tomto počítači používat fiskální modul"
        '
        'sctlSetFiskalniModul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cboModulType)
        Me.Controls.Add(Me.chkUseFiskal)
        Me.Name = "sctlSetFiskalniModul"
        Me.Size = New System.Drawing.Size(679, 375)
        CType(Me.cboModulType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseFiskal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSettings As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboModulType As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents chkUseFiskal As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
End Namespace
