<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAkce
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
    Friend WithEvents Label13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtPoznamka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TxtUcet As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TxtNazev As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ChkZakazat As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnStorno = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.TxtPoznamka = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label13 = New Infragistics.Win.Misc.UltraLabel
        Me.Label2 = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New Infragistics.Win.Misc.UltraLabel
        Me.TxtUcet = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.TxtNazev = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.ChkZakazat = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnStorno
        '
        Me.BtnStorno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnStorno.Location = New System.Drawing.Point(336, 134)
        Me.BtnStorno.Name = "BtnStorno"
        Me.BtnStorno.Size = New System.Drawing.Size(82, 28)
        Me.BtnStorno.TabIndex = 272
        Me.BtnStorno.Tag = "<LS:695#>"
        Me.BtnStorno.Text = "Zavřít"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(254, 134)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 28)
        Me.BtnOK.TabIndex = 271
        Me.BtnOK.Tag = "<LS:694#>"
        Me.BtnOK.Text = "Uložit"
        '
        'TxtPoznamka
        '
        Me.TxtPoznamka.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.TxtPoznamka.Location = New System.Drawing.Point(128, 54)
        Me.TxtPoznamka.Multiline = True
        Me.TxtPoznamka.Name = "TxtPoznamka"
        Me.TxtPoznamka.Size = New System.Drawing.Size(288, 46)
        Me.TxtPoznamka.TabIndex = 275
        '
        'Label13
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label13.Appearance = Appearance1
        Me.Label13.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 20)
        Me.Label13.TabIndex = 280
        Me.Label13.Tag = "<LS:692#>"
        Me.Label13.Text = "Popis :"
        '
        'Label2
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.Label2.Appearance = Appearance2
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 20)
        Me.Label2.TabIndex = 283
        Me.Label2.Tag = "<LS:690#>"
        Me.Label2.Text = "Číslo :"
        '
        'Label7
        '
        Appearance3.TextHAlignAsString = "Right"
        Me.Label7.Appearance = Appearance3
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 20)
        Me.Label7.TabIndex = 276
        Me.Label7.Tag = "<LS:691#>"
        Me.Label7.Text = "Název akce :"
        '
        'TxtUcet
        '
        Me.TxtUcet.Location = New System.Drawing.Point(128, 10)
        Me.TxtUcet.MaxLength = 3
        Me.TxtUcet.Name = "TxtUcet"
        Me.TxtUcet.Size = New System.Drawing.Size(38, 21)
        Me.TxtUcet.TabIndex = 284
        '
        'TxtNazev
        '
        Me.TxtNazev.Location = New System.Drawing.Point(128, 32)
        Me.TxtNazev.Name = "TxtNazev"
        Me.TxtNazev.Size = New System.Drawing.Size(288, 21)
        Me.TxtNazev.TabIndex = 287
        '
        'ChkZakazat
        '
        Me.ChkZakazat.Location = New System.Drawing.Point(130, 104)
        Me.ChkZakazat.Name = "ChkZakazat"
        Me.ChkZakazat.Size = New System.Drawing.Size(286, 20)
        Me.ChkZakazat.TabIndex = 288
        Me.ChkZakazat.Tag = "<LS:693#>"
        Me.ChkZakazat.Text = "Zakázat tuto akci"
        '
        'FrmAkce
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 168)
        Me.Controls.Add(Me.ChkZakazat)
        Me.Controls.Add(Me.TxtNazev)
        Me.Controls.Add(Me.TxtUcet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtPoznamka)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnStorno)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAkce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Akce"
        CType(Me.TxtPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUcet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNazev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
