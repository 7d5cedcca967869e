Namespace Uzivatele.Setting.ActiveXControls
    Partial Class sctlSetUzivateleSkupiny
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

        Friend WithEvents Synaptic_Uzivatele_Skupiny1 As Core.Uzivatele.Setting.ActiveXControls.sctlSkupinyUzivatelu
        'This method is required by the Windows Form Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Synaptic_Uzivatele_Skupiny1 = New Core.Uzivatele.Setting.ActiveXControls.sctlSkupinyUzivatelu
            Me.SuspendLayout()
            '
            'Synaptic_Uzivatele_Skupiny1
            '
            Me.Synaptic_Uzivatele_Skupiny1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Synaptic_Uzivatele_Skupiny1.Location = New System.Drawing.Point(0, 0)
            Me.Synaptic_Uzivatele_Skupiny1.Name = "Synaptic_Uzivatele_Skupiny1"
            Me.Synaptic_Uzivatele_Skupiny1.Size = New System.Drawing.Size(656, 430)
            Me.Synaptic_Uzivatele_Skupiny1.TabIndex = 0
            '
            'sctlSetUzivateleSkupiny
            '
            Me.BackColor = System.Drawing.Color.WhiteSmoke
            Me.ClientSize = New System.Drawing.Size(656, 430)
            Me.Controls.Add(Me.Synaptic_Uzivatele_Skupiny1)
            Me.Text = "Skupiny uživatelů"
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
