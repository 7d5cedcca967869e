Namespace Uzivatele.Setting.ActiveXControls
    Partial Class sctlSetUzivateleSeznam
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

        Friend WithEvents Synaptic_Uzivatele1 As Core.Uzivatele.Setting.ActiveXControls.sctlUzivatele
        'This method is required by the Windows Form Designer.
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Synaptic_Uzivatele1 = New Core.Uzivatele.Setting.ActiveXControls.sctlUzivatele
            Me.SuspendLayout()
            '
            'Synaptic_Uzivatele1
            '
            Me.Synaptic_Uzivatele1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Synaptic_Uzivatele1.Location = New System.Drawing.Point(0, 0)
            Me.Synaptic_Uzivatele1.Name = "Synaptic_Uzivatele1"
            Me.Synaptic_Uzivatele1.Size = New System.Drawing.Size(792, 540)
            Me.Synaptic_Uzivatele1.TabIndex = 0
            '
            'sctlSetUzivateleSeznam
            '
            Me.BackColor = System.Drawing.Color.WhiteSmoke
            Me.Controls.Add(Me.Synaptic_Uzivatele1)
            Me.Name = "sctlSetUzivateleSeznam"
            Me.Size = New System.Drawing.Size(792, 540)
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
