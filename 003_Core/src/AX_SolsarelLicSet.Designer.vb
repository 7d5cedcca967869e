<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AX_SolsarelLicSet
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSolsarelLicence = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSolsarelDemoText = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Panel1.SuspendLayout()
        CType(Me.txtSolsarelLicence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSolsarelDemoText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.txtSolsarelDemoText)
        Me.Panel1.Controls.Add(Me.UltraLabel4)
        Me.Panel1.Controls.Add(Me.txtSolsarelLicence)
        Me.Panel1.Controls.Add(Me.UltraLabel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 504)
        Me.Panel1.TabIndex = 0
        '
        'txtSolsarelLicence
        '
        Me.txtSolsarelLicence.Location = New System.Drawing.Point(14, 52)
        Me.txtSolsarelLicence.Name = "txtSolsarelLicence"
        Me.txtSolsarelLicence.Size = New System.Drawing.Size(370, 21)
        Me.txtSolsarelLicence.TabIndex = 1
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(14, 23)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(383, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Licenční klíč pro datové služby Solsarel přídělený společností Contoso s.r.o. :"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(14, 96)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(251, 23)
        Me.UltraLabel4.TabIndex = 5
        Me.UltraLabel4.Text = "Alternativní text pro informace k demo licenci"
        '
        'txtSolsarelDemoText
        '
        Me.txtSolsarelDemoText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSolsarelDemoText.Location = New System.Drawing.Point(14, 125)
        Me.txtSolsarelDemoText.Multiline = True
        Me.txtSolsarelDemoText.Name = "txtSolsarelDemoText"
        Me.txtSolsarelDemoText.Size = New System.Drawing.Size(737, 350)
        Me.txtSolsarelDemoText.TabIndex = 6
        '
        'AX_SolsarelLicSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AX_SolsarelLicSet"
        Me.Size = New System.Drawing.Size(948, 504)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtSolsarelLicence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSolsarelDemoText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSolsarelLicence As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSolsarelDemoText As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel

End Class
