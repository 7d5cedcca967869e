<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectTasks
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
        Me.CtlProjectCurrentTasks1 = New IxleZa.Project.ctlAllTasks()
        Me.SuspendLayout()
        '
        'CtlProjectCurrentTasks1
        '
        Me.CtlProjectCurrentTasks1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectCurrentTasks1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectCurrentTasks1.Name = "CtlProjectCurrentTasks1"
        Me.CtlProjectCurrentTasks1.Size = New System.Drawing.Size(868, 467)
        Me.CtlProjectCurrentTasks1.TabIndex = 0
        '
        'frmProjectTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 467)
        Me.Controls.Add(Me.CtlProjectCurrentTasks1)
        Me.Name = "frmProjectTasks"
        Me.Text = "Aktuální úlohy"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlProjectCurrentTasks1 As IxleZa.Project.ctlAllTasks
End Class
