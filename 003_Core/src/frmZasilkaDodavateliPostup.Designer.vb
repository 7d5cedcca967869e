<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZasilkaDodavateliPostup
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

    Friend WithEvents BtnStorno As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptOtevrena As System.Windows.Forms.RadioButton
    Friend WithEvents OptNova As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OptOtevrena = New System.Windows.Forms.RadioButton
        Me.OptNova = New System.Windows.Forms.RadioButton
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'OptOtevrena
        '
        Me.OptOtevrena.Location = New System.Drawing.Point(22, 24)
        Me.OptOtevrena.Name = "OptOtevrena"
        Me.OptOtevrena.Size = New System.Drawing.Size(316, 28)
        Me.OptOtevrena.TabIndex = 0
        Me.OptOtevrena.Tag = "<LS:3082#>"
        Me.OptOtevrena.Text = "Přidat do poslední otevřené zásilky tomuto dodavateli"
        '
        'OptNova
        '
        Me.OptNova.Location = New System.Drawing.Point(22, 56)
        Me.OptNova.Name = "OptNova"
        Me.OptNova.Size = New System.Drawing.Size(316, 28)
        Me.OptNova.TabIndex = 1
        Me.OptNova.Tag = "<LS:3083#>"
        Me.OptNova.Text = "Vytvořit novou zásilku tomuto dodavateli"
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(256, 96)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 274
        Me.BtnStorno.Tag = "<LS:3085#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(174, 96)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(82, 28)
        Me.BtnOK.TabIndex = 273
        Me.BtnOK.Tag = "<LS:3084#>"
        Me.BtnOK.Text = "Uložit"
        '
        'FrmZasilkaDodavateliPostup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 132)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.OptNova)
        Me.Controls.Add(Me.OptOtevrena)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmZasilkaDodavateliPostup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zasílka dodavateli"
        Me.ResumeLayout(False)

    End Sub

End Class
