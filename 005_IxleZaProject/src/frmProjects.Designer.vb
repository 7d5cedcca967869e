<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjects
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents CtlProjects1 As IxleZa.Project.ctlProjects

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlProjects1 = New IxleZa.Project.ctlProjects()
        Me.SuspendLayout()
        '
        'CtlProjects1
        '
        Me.CtlProjects1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjects1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjects1.Name = "CtlProjects1"
        Me.CtlProjects1.Size = New System.Drawing.Size(1069, 407)
        Me.CtlProjects1.TabIndex = 0
        '
        'frmProjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1069, 407)
        Me.Controls.Add(Me.CtlProjects1)
        Me.Name = "frmProjects"
        Me.Text = "Projects"
        Me.ResumeLayout(False)

    End Sub
End Class
