<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUctoPredkontaceEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Ucto_Predkontace_Editor1 As Ucto_Predkontace_Editor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Ucto_Predkontace_Editor1 = New Core.Ucto_Predkontace_Editor
        Me.SuspendLayout()
        '
        'Ucto_Predkontace_Editor1
        '
        Me.Ucto_Predkontace_Editor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ucto_Predkontace_Editor1.Location = New System.Drawing.Point(0, 0)
        Me.Ucto_Predkontace_Editor1.Name = "Ucto_Predkontace_Editor1"
        Me.Ucto_Predkontace_Editor1.Size = New System.Drawing.Size(880, 493)
        Me.Ucto_Predkontace_Editor1.TabIndex = 0
        '
        'FrmUctoPredkontaceEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(880, 493)
        Me.Controls.Add(Me.Ucto_Predkontace_Editor1)
        Me.Name = "FrmUctoPredkontaceEditor"
        Me.Text = "Účtová osnova"
        Me.ResumeLayout(False)

    End Sub

End Class
