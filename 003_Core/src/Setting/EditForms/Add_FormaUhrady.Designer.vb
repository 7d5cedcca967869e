Namespace Setting.EditForms
Partial Class Add_FormaUhrady
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChkHotove As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ChkPrevodem As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChkHotove = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkPrevodem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(330, 90)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:1253#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(248, 90)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:1252#>"
        Me.BtnOK.Text = "Uložit"
        '
        'TxtNazev
        '
        Me.TxtNazev.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.TxtNazev.Location = New System.Drawing.Point(152, 12)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(260, 19)
        Me.TxtNazev.TabIndex = 275
        '
        'ChkHotove
        '
        Me.ChkHotove.BackColor = System.Drawing.Color.Transparent
        Me.ChkHotove.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkHotove.Location = New System.Drawing.Point(152, 34)
        Me.ChkHotove.Name = "ChkHotove"
        Me.ChkHotove.Size = New System.Drawing.Size(260, 22)
        Me.ChkHotove.TabIndex = 279
        Me.ChkHotove.Tag = "<LS:1250#>"
        Me.ChkHotove.Text = "Použitelné, pokud má zákazník  ""HOTOVĚ"""
        '
        'Label7
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance1
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(10, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:1249#>"
        Me.Label7.Text = "Název způsobu platby :"
        '
        'ChkPrevodem
        '
        Me.ChkPrevodem.BackColor = System.Drawing.Color.Transparent
        Me.ChkPrevodem.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkPrevodem.Location = New System.Drawing.Point(152, 58)
        Me.ChkPrevodem.Name = "ChkPrevodem"
        Me.ChkPrevodem.Size = New System.Drawing.Size(260, 22)
        Me.ChkPrevodem.TabIndex = 281
        Me.ChkPrevodem.Tag = "<LS:1251#>"
        Me.ChkPrevodem.Text = "Použitelné, pokud má zákazník  ""PŘEVODEM"""
        '
        'Add_FormaUhrady
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(418, 124)
        Me.Controls.Add(Me.ChkPrevodem)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.ChkHotove)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Add_FormaUhrady"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Způsob platby"
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
