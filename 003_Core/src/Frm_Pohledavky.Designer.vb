<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Pohledavky
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Pohledavky_Prehled1 As Core.Pohledavky_Prehled

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pohledavky_Prehled1 = New Core.Pohledavky_Prehled()
        Me.SuspendLayout()
        '
        'Pohledavky_Prehled1
        '
        Me.Pohledavky_Prehled1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pohledavky_Prehled1.Location = New System.Drawing.Point(0, 0)
        Me.Pohledavky_Prehled1.Name = "Pohledavky_Prehled1"
        Me.Pohledavky_Prehled1.Size = New System.Drawing.Size(508, 328)
        Me.Pohledavky_Prehled1.TabIndex = 0
        '
        'Frm_Pohledavky
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(508, 328)
        Me.Controls.Add(Me.Pohledavky_Prehled1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_Pohledavky"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pohledávky"
        Me.ResumeLayout(False)

    End Sub

End Class
