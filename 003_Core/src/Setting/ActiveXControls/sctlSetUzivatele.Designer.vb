Namespace Setting.ActiveXControls
Partial Class sctlSetUzivatele
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nmPlatnostUctu As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents set_Uzivatele_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label18 As Infragistics.Win.Misc.UltraLabel
    'This method is required by the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.nmPlatnostUctu = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label18 = New Infragistics.Win.Misc.UltraLabel
        Me.set_Uzivatele_Fill_Panel = New System.Windows.Forms.Panel
        CType(Me.nmPlatnostUctu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set_Uzivatele_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'nmPlatnostUctu
        '
        Me.nmPlatnostUctu.AutoSize = False
        Me.nmPlatnostUctu.FormatString = "##0"
        Me.nmPlatnostUctu.Location = New System.Drawing.Point(266, 14)
        Me.nmPlatnostUctu.MaskInput = "nnn"
        Me.nmPlatnostUctu.Name = "nmPlatnostUctu"
        Me.nmPlatnostUctu.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nmPlatnostUctu.Size = New System.Drawing.Size(56, 20)
        Me.nmPlatnostUctu.TabIndex = 104
        Me.nmPlatnostUctu.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label18
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.Label18.Appearance = Appearance1
        Me.Label18.Location = New System.Drawing.Point(17, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(228, 18)
        Me.Label18.TabIndex = 107
        Me.Label18.Tag = "<LS:2104#>"
        Me.Label18.Text = "Doba platnosti uživatelského účtu (roky) :"
        '
        'set_Uzivatele_Fill_Panel
        '
        Me.set_Uzivatele_Fill_Panel.Controls.Add(Me.nmPlatnostUctu)
        Me.set_Uzivatele_Fill_Panel.Controls.Add(Me.Label18)
        Me.set_Uzivatele_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.set_Uzivatele_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.set_Uzivatele_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.set_Uzivatele_Fill_Panel.Name = "set_Uzivatele_Fill_Panel"
        Me.set_Uzivatele_Fill_Panel.Size = New System.Drawing.Size(700, 486)
        Me.set_Uzivatele_Fill_Panel.TabIndex = 0
        '
        'sctlSetUzivatele
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.set_Uzivatele_Fill_Panel)
        Me.Name = "sctlSetUzivatele"
        Me.Size = New System.Drawing.Size(700, 486)
        CType(Me.nmPlatnostUctu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set_Uzivatele_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
