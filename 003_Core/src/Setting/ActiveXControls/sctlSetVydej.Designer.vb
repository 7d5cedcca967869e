Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetVydej
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CboNakCenaPriProdeji = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label28 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.CboNakCenaPriProdeji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CboNakCenaPriProdeji
        '
        Me.CboNakCenaPriProdeji.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.CboNakCenaPriProdeji.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.CboNakCenaPriProdeji.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboNakCenaPriProdeji.Location = New System.Drawing.Point(245, 12)
        Me.CboNakCenaPriProdeji.Name = "CboNakCenaPriProdeji"
        Me.CboNakCenaPriProdeji.Size = New System.Drawing.Size(152, 19)
        Me.CboNakCenaPriProdeji.TabIndex = 287
        '
        'Label28
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label28.Appearance = Appearance3
        Me.Label28.Location = New System.Drawing.Point(17, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(226, 16)
        Me.Label28.TabIndex = 288
        Me.Label28.Tag = "<LS:1795#>"
        Me.Label28.Text = "Způsob výpočtu výdejní ceny :"
        '
        'sctlSetVydej
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CboNakCenaPriProdeji)
        Me.Controls.Add(Me.Label28)
        Me.Name = "sctlSetVydej"
        Me.Size = New System.Drawing.Size(712, 400)
        CType(Me.CboNakCenaPriProdeji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CboNakCenaPriProdeji As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label28 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
