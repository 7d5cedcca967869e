<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectGrid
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlProjectsView1 = New IxleZa.Project.ctlProjectsView()
        Me.SuspendLayout()
        '
        'CtlProjectsView1
        '
        Me.CtlProjectsView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectsView1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectsView1.Name = "CtlProjectsView1"
        Me.CtlProjectsView1.Size = New System.Drawing.Size(591, 353)
        Me.CtlProjectsView1.TabIndex = 0
        '
        'frmProjectGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 353)
        Me.Controls.Add(Me.CtlProjectsView1)
        Me.Name = "frmProjectGrid"
        Me.Text = "Project grid"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlProjectsView1 As IxleZa.Project.ctlProjectsView
End Class
