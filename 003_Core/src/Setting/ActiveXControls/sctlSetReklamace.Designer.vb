Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetReklamace
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Chk_Rekl_GenerUkol As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents nm_Rekl_Termin As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents set_Reklamace_Fill_Panel As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Chk_Rekl_GenerUkol = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.nm_Rekl_Termin = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label19 = New Infragistics.Win.Misc.UltraLabel
        Me.set_Reklamace_Fill_Panel = New System.Windows.Forms.Panel
        CType(Me.nm_Rekl_Termin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_Reklamace_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chk_Rekl_GenerUkol
        '
        Appearance6.TextHAlignAsString = "Right"
        Me.Chk_Rekl_GenerUkol.Appearance = Appearance6
        Me.Chk_Rekl_GenerUkol.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Chk_Rekl_GenerUkol.Location = New System.Drawing.Point(3, 44)
        Me.Chk_Rekl_GenerUkol.Name = "Chk_Rekl_GenerUkol"
        Me.Chk_Rekl_GenerUkol.Size = New System.Drawing.Size(298, 18)
        Me.Chk_Rekl_GenerUkol.TabIndex = 0
        Me.Chk_Rekl_GenerUkol.Tag = "<LS:1621#>"
        Me.Chk_Rekl_GenerUkol.Text = "Generovat úkol při změně stavu reklamace :"
        '
        'nm_Rekl_Termin
        '
        Me.nm_Rekl_Termin.AutoSize = False
        Me.nm_Rekl_Termin.FormatString = "##0"
        Me.nm_Rekl_Termin.Location = New System.Drawing.Point(243, 18)
        Me.nm_Rekl_Termin.MaskInput = "nnn"
        Me.nm_Rekl_Termin.Name = "nm_Rekl_Termin"
        Me.nm_Rekl_Termin.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nm_Rekl_Termin.Size = New System.Drawing.Size(58, 20)
        Me.nm_Rekl_Termin.TabIndex = 108
        Me.nm_Rekl_Termin.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label19
        '
        Appearance7.TextHAlignAsString = "Right"
        Me.Label19.Appearance = Appearance7
        Me.Label19.Location = New System.Drawing.Point(3, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(238, 18)
        Me.Label19.TabIndex = 109
        Me.Label19.Tag = "<LS:1620#>"
        Me.Label19.Text = "Termín řešení reklamace (dny) :"
        '
        'set_Reklamace_Fill_Panel
        '
        Me.set_Reklamace_Fill_Panel.Controls.Add(Me.Label19)
        Me.set_Reklamace_Fill_Panel.Controls.Add(Me.nm_Rekl_Termin)
        Me.set_Reklamace_Fill_Panel.Controls.Add(Me.Chk_Rekl_GenerUkol)
        Me.set_Reklamace_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Reklamace_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Reklamace_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Reklamace_Fill_Panel.Name = "set_Reklamace_Fill_Panel"
        Me.set_Reklamace_Fill_Panel.Size = New System.Drawing.Size(686, 396)
        Me.set_Reklamace_Fill_Panel.TabIndex = 0
        '
        'sctlSetReklamace
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.set_Reklamace_Fill_Panel)
        Me.Name = "sctlSetReklamace"
        Me.Size = New System.Drawing.Size(686, 396)
        CType(Me.nm_Rekl_Termin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_Reklamace_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
