Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetObjednavkyOdberatel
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.set_ObjednavkyOdberatel_Fill_Panel = New System.Windows.Forms.Panel
        Me.Label23 = New Infragistics.Win.Misc.UltraLabel
        Me.nmPlatnostObjednavky = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.set_ObjednavkyOdberatel_Fill_Panel.SuspendLayout()
        CType(Me.nmPlatnostObjednavky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set_ObjednavkyOdberatel_Fill_Panel
        '
        Me.set_ObjednavkyOdberatel_Fill_Panel.Controls.Add(Me.Label23)
        Me.set_ObjednavkyOdberatel_Fill_Panel.Controls.Add(Me.nmPlatnostObjednavky)
        Me.set_ObjednavkyOdberatel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_ObjednavkyOdberatel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_ObjednavkyOdberatel_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_ObjednavkyOdberatel_Fill_Panel.Name = "set_ObjednavkyOdberatel_Fill_Panel"
        Me.set_ObjednavkyOdberatel_Fill_Panel.Size = New System.Drawing.Size(562, 392)
        Me.set_ObjednavkyOdberatel_Fill_Panel.TabIndex = 0
        '
        'Label23
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextHAlignAsString = "Right"
        Me.Label23.Appearance = Appearance1
        Me.Label23.Location = New System.Drawing.Point(12, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(176, 18)
        Me.Label23.TabIndex = 118
        Me.Label23.Tag = "<LS:1617#>"
        Me.Label23.Text = "Doba platnosti objednávek (dny) :"
        '
        'nmPlatnostObjednavky
        '
        Me.nmPlatnostObjednavky.AutoSize = False
        Me.nmPlatnostObjednavky.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.nmPlatnostObjednavky.FormatString = "##0"
        Me.nmPlatnostObjednavky.Location = New System.Drawing.Point(190, 19)
        Me.nmPlatnostObjednavky.MaskInput = "nnn"
        Me.nmPlatnostObjednavky.Name = "nmPlatnostObjednavky"
        Me.nmPlatnostObjednavky.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPlatnostObjednavky.Size = New System.Drawing.Size(76, 20)
        Me.nmPlatnostObjednavky.TabIndex = 117
        Me.nmPlatnostObjednavky.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'sctlSetObjednavkyOdberatel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.set_ObjednavkyOdberatel_Fill_Panel)
        Me.Name = "sctlSetObjednavkyOdberatel"
        Me.Size = New System.Drawing.Size(562, 392)
        Me.set_ObjednavkyOdberatel_Fill_Panel.ResumeLayout(False)
        CType(Me.nmPlatnostObjednavky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label23 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents nmPlatnostObjednavky As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents set_ObjednavkyOdberatel_Fill_Panel As System.Windows.Forms.Panel

End Class
End Namespace
