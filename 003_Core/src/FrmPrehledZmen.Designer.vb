<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrehledZmen
    Inherits System.Windows.Forms.Form

    'Form revoluje metodu Dispose, aby vyčistila seznam součástí.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Vyžaduje Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Synaptic_Prehled_Zmeny1 As Synaptic_Prehled_Zmeny
    'POZNÁMKA: Následující procedura je vyžadována Návrhářem Windows Forms
    'Může být upravována pomocí Návrháře Windows Forms.  
    'Neupravovat pomocí editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmPrehledZmen))
        Me.Synaptic_Prehled_Zmeny1 = New Synaptic_Prehled_Zmeny
        Me.SuspendLayout()
        '
        'Synaptic_Prehled_Zmeny1
        '
        Me.Synaptic_Prehled_Zmeny1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Prehled_Zmeny1.Location = New System.Drawing.Point(0, 0)
        Me.Synaptic_Prehled_Zmeny1.Name = "Synaptic_Prehled_Zmeny1"
        Me.Synaptic_Prehled_Zmeny1.Size = New System.Drawing.Size(634, 326)
        Me.Synaptic_Prehled_Zmeny1.TabIndex = 0
        '
        'FrmPrehledZmen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(634, 326)
        Me.Controls.Add(Me.Synaptic_Prehled_Zmeny1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmPrehledZmen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Přehled změn"
        Me.ResumeLayout(False)

    End Sub
End Class
