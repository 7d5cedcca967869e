<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FilesSeting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.OptKeep = New System.Windows.Forms.RadioButton()
        Me.OptDelete = New System.Windows.Forms.RadioButton()
        Me.OptQuestion = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(410, 214)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(82, 28)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Tag = "<LS:166#>"
        Me.BtnCancel.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ImageSize = New System.Drawing.Size(12, 12)
        Me.BtnOK.Location = New System.Drawing.Point(324, 214)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 4
        Me.BtnOK.Tag = "<LS:165#>"
        Me.BtnOK.Text = "Uložit"
        '
        'OptKeep
        '
        Me.OptKeep.Location = New System.Drawing.Point(34, 76)
        Me.OptKeep.Name = "OptKeep"
        Me.OptKeep.Size = New System.Drawing.Size(372, 24)
        Me.OptKeep.TabIndex = 6
        Me.OptKeep.TabStop = True
        Me.OptKeep.Tag = "<LS:162#>"
        Me.OptKeep.Text = "Při vložení ponechat soubor v původním umístění"
        Me.OptKeep.UseVisualStyleBackColor = True
        '
        'OptDelete
        '
        Me.OptDelete.Location = New System.Drawing.Point(34, 106)
        Me.OptDelete.Name = "OptDelete"
        Me.OptDelete.Size = New System.Drawing.Size(372, 24)
        Me.OptDelete.TabIndex = 7
        Me.OptDelete.TabStop = True
        Me.OptDelete.Tag = "<LS:163#>"
        Me.OptDelete.Text = "Při vložení odstranit soubor v původním umístění"
        Me.OptDelete.UseVisualStyleBackColor = True
        '
        'OptQuestion
        '
        Me.OptQuestion.Location = New System.Drawing.Point(34, 136)
        Me.OptQuestion.Name = "OptQuestion"
        Me.OptQuestion.Size = New System.Drawing.Size(372, 24)
        Me.OptQuestion.TabIndex = 8
        Me.OptQuestion.TabStop = True
        Me.OptQuestion.Tag = "<LS:164#>"
        Me.OptQuestion.Text = "Při vložění se dotázat na odstranění souboru z původního umístění"
        Me.OptQuestion.UseVisualStyleBackColor = True
        '
        'FilesSeting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 245)
        Me.Controls.Add(Me.OptQuestion)
        Me.Controls.Add(Me.OptDelete)
        Me.Controls.Add(Me.OptKeep)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FilesSeting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nastavení"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptKeep As System.Windows.Forms.RadioButton
    Friend WithEvents OptDelete As System.Windows.Forms.RadioButton
    Friend WithEvents OptQuestion As System.Windows.Forms.RadioButton
End Class
