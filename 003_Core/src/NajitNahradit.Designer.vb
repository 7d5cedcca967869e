<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NajitNahradit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtNajit As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtNahradit As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Public WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TxtNajit = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label9 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtNahradit = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        CType(Me.TxtNajit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNahradit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNajit
        '
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.TxtNajit.Appearance = Appearance8
        Me.TxtNajit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNajit.Location = New System.Drawing.Point(76, 14)
        Me.TxtNajit.Name = "TxtNajit"
        Me.TxtNajit.Size = New System.Drawing.Size(244, 19)
        Me.TxtNajit.TabIndex = 275
        '
        'Label9
        '
        Appearance28.TextHAlignAsString = "Right"
        Me.Label9.Appearance = Appearance28
        Me.Label9.Location = New System.Drawing.Point(14, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 16)
        Me.Label9.TabIndex = 274
        Me.Label9.Tag = "<LS:2720#>"
        Me.Label9.Text = "Najít :"
        '
        'TxtNahradit
        '
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.TxtNahradit.Appearance = Appearance29
        Me.TxtNahradit.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.TxtNahradit.Location = New System.Drawing.Point(76, 36)
        Me.TxtNahradit.Name = "TxtNahradit"
        Me.TxtNahradit.Size = New System.Drawing.Size(244, 19)
        Me.TxtNahradit.TabIndex = 277
        '
        'Label1
        '
        Appearance9.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance9
        Me.Label1.Location = New System.Drawing.Point(14, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 276
        Me.Label1.Tag = "<LS:2721#>"
        Me.Label1.Text = "Nahradit :"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.ForeColor = System.Drawing.Color.Black
        Me.BtnStorno.Location = New System.Drawing.Point(256, 74)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(72, 25)
        Me.BtnStorno.TabIndex = 279
        Me.BtnStorno.Tag = "<LS:2723#>"
        Me.BtnStorno.Text = "Storno"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.BtnOK.Appearance = Appearance30
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(178, 74)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(72, 25)
        Me.BtnOK.TabIndex = 278
        Me.BtnOK.Tag = "<LS:2722#>"
        Me.BtnOK.Text = "Provést"
        '
        'NajitNahradit
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnStorno
        Me.ClientSize = New System.Drawing.Size(338, 108)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TxtNahradit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtNajit)
        Me.Controls.Add(Me.Label9)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NajitNahradit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nahradit text"
        CType(Me.TxtNajit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNahradit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
