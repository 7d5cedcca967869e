Namespace Setting.ActiveXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sctlSetStrediska
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SctlStrediska1 As Core.Setting.ActiveXControls.sctlStrediska

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SctlStrediska1 = New Core.Setting.ActiveXControls.sctlStrediska()
        Me.SuspendLayout()
        ' 
        ' SctlStrediska1
        ' 
        Me.SctlStrediska1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlStrediska1.Location = New System.Drawing.Point(0, 0)
        Me.SctlStrediska1.Name = "SctlStrediska1"
        Me.SctlStrediska1.ReadOnlyList = False
        Me.SctlStrediska1.Size = New System.Drawing.Size(736, 444)
        Me.SctlStrediska1.TabIndex = 306
        ' 
        ' sctlSetStrediska
        ' 
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SctlStrediska1)
        Me.Name = "sctlSetStrediska"
        Me.Size = New System.Drawing.Size(736, 444)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
