Namespace Setting.ActiveXControls
Partial Class sctlSetAutomatickePolozky
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Synaptic_Automat_Polozky1 As Core.Setting.ActiveXControls.sctlAutomatickePolozky

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Synaptic_Automat_Polozky1 = New Core.Setting.ActiveXControls.sctlAutomatickePolozky
        Me.SuspendLayout()
        '
        'Synaptic_Automat_Polozky1
        '
        Me.Synaptic_Automat_Polozky1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Synaptic_Automat_Polozky1.Location = New System.Drawing.Point(0, 0)
        Me.Synaptic_Automat_Polozky1.Name = "Synaptic_Automat_Polozky1"
        Me.Synaptic_Automat_Polozky1.Size = New System.Drawing.Size(681, 438)
        Me.Synaptic_Automat_Polozky1.TabIndex = 0
        '
        'sctlSetAutomatickePolozky
        '
        Me.Controls.Add(Me.Synaptic_Automat_Polozky1)
        Me.Name = "sctlSetAutomatickePolozky"
        Me.Size = New System.Drawing.Size(681, 438)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
