Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetMenaKurz
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents CboTypKurzu As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Nastaveni_Doklady_Fill_Panel As System.Windows.Forms.Panel
    Public WithEvents cboMena As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label22 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CboTypKurzu = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New Infragistics.Win.Misc.UltraLabel()
        Me.Nastaveni_Doklady_Fill_Panel = New System.Windows.Forms.Panel()
        Me.cboMena = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label22 = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.CboTypKurzu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Nastaveni_Doklady_Fill_Panel.SuspendLayout()
        CType(Me.cboMena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CboTypKurzu
        '
        Me.CboTypKurzu.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CboTypKurzu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.CboTypKurzu.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CboTypKurzu.Location = New System.Drawing.Point(211, 40)
        Me.CboTypKurzu.Name = "CboTypKurzu"
        Me.CboTypKurzu.Size = New System.Drawing.Size(186, 19)
        Me.CboTypKurzu.TabIndex = 292
        '
        'Label1
        '
        Appearance17.TextHAlignAsString = "Right"
        Me.Label1.Appearance = Appearance17
        Me.Label1.Location = New System.Drawing.Point(17, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 16)
        Me.Label1.TabIndex = 293
        Me.Label1.Tag = "<LS:1292#>"
        Me.Label1.Text = "Typ kurzu :"
        '
        'Nastaveni_Doklady_Fill_Panel
        '
        Me.Nastaveni_Doklady_Fill_Panel.Controls.Add(Me.cboMena)
        Me.Nastaveni_Doklady_Fill_Panel.Controls.Add(Me.Label22)
        Me.Nastaveni_Doklady_Fill_Panel.Controls.Add(Me.CboTypKurzu)
        Me.Nastaveni_Doklady_Fill_Panel.Controls.Add(Me.Label1)
        Me.Nastaveni_Doklady_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_Doklady_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Doklady_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Doklady_Fill_Panel.Name = "Nastaveni_Doklady_Fill_Panel"
        Me.Nastaveni_Doklady_Fill_Panel.Size = New System.Drawing.Size(782, 370)
        Me.Nastaveni_Doklady_Fill_Panel.TabIndex = 0
        '
        'cboMena
        '
        Me.cboMena.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboMena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.cboMena.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboMena.Location = New System.Drawing.Point(211, 15)
        Me.cboMena.Name = "cboMena"
        Me.cboMena.Size = New System.Drawing.Size(186, 19)
        Me.cboMena.TabIndex = 371
        '
        'Label22
        '
        Appearance30.TextHAlignAsString = "Right"
        Me.Label22.Appearance = Appearance30
        Me.Label22.Location = New System.Drawing.Point(89, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 18)
        Me.Label22.TabIndex = 372
        Me.Label22.Tag = "<LS:1291#>"
        Me.Label22.Text = "Aktuální měna :"
        '
        'sctlSetMenaKurz
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Nastaveni_Doklady_Fill_Panel)
        Me.Name = "sctlSetMenaKurz"
        Me.Size = New System.Drawing.Size(782, 370)
        CType(Me.CboTypKurzu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Nastaveni_Doklady_Fill_Panel.ResumeLayout(False)
        Me.Nastaveni_Doklady_Fill_Panel.PerformLayout()
        CType(Me.cboMena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
