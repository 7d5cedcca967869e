Imports Infragistics.Win.UltraWinEditors
Namespace Setting.ActiveXControls
Partial Class sctlSetDokladyPrijate
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkMinicross As UltraCheckEditor
    Friend WithEvents Nastaveni_Doklady_Fill_Panel As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Nastaveni_Doklady_Fill_Panel = New System.Windows.Forms.Panel()
        Me.chkMinicross = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Nastaveni_Doklady_Fill_Panel.SuspendLayout()
        CType(Me.chkMinicross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Nastaveni_Doklady_Fill_Panel
        '
        Me.Nastaveni_Doklady_Fill_Panel.Controls.Add(Me.chkMinicross)
        Me.Nastaveni_Doklady_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nastaveni_Doklady_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Nastaveni_Doklady_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Nastaveni_Doklady_Fill_Panel.Name = "Nastaveni_Doklady_Fill_Panel"
        Me.Nastaveni_Doklady_Fill_Panel.Size = New System.Drawing.Size(782, 370)
        Me.Nastaveni_Doklady_Fill_Panel.TabIndex = 0
        '
        'chkMinicross
        '
        Me.chkMinicross.Location = New System.Drawing.Point(23, 23)
        Me.chkMinicross.Name = "chkMinicross"
        Me.chkMinicross.Size = New System.Drawing.Size(496, 47)
        Me.chkMinicross.TabIndex = 0
        Me.chkMinicross.Text = "Při importu položek přijatých dokladů hledat objednací kódy pouze přesně (včetně z" & _
            "načky)"
        '
        'sctlSetDokladyPrijate
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Nastaveni_Doklady_Fill_Panel)
        Me.Name = "sctlSetDokladyPrijate"
        Me.Size = New System.Drawing.Size(782, 370)
        Me.Nastaveni_Doklady_Fill_Panel.ResumeLayout(False)
        CType(Me.chkMinicross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
