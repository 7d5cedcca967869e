Namespace Setting.ActiveXControls
Partial Class sctlSetOstatni
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ChkAutoConnect = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.ChkAutoConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel1.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Padding = New System.Drawing.Size(5, 0)
        Me.UltraLabel1.Size = New System.Drawing.Size(778, 38)
        Me.UltraLabel1.TabIndex = 253
        Me.UltraLabel1.Tag = "<LS:1618#>"
        Me.UltraLabel1.Text = "Ostatní nastavení "
        '
        'ChkAutoConnect
        '
        Me.ChkAutoConnect.Location = New System.Drawing.Point(14, 60)
        Me.ChkAutoConnect.Name = "ChkAutoConnect"
        Me.ChkAutoConnect.Size = New System.Drawing.Size(314, 24)
        Me.ChkAutoConnect.TabIndex = 257
        Me.ChkAutoConnect.Tag = "<LS:1619#>"
        Me.ChkAutoConnect.Text = "Přihlašovat automaticky pomocí vybraného skriptu"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UltraLabel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(778, 18)
        Me.Panel1.TabIndex = 283
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Location = New System.Drawing.Point(14, 8)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(750, 3)
        Me.UltraLabel2.TabIndex = 249
        '
        'sctlSetOstatni
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ChkAutoConnect)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "sctlSetOstatni"
        Me.Size = New System.Drawing.Size(778, 472)
        CType(Me.ChkAutoConnect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChkAutoConnect As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel

End Class
End Namespace
