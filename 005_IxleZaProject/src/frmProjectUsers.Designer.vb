<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectUsers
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
        Me.CtlProjectResources1 = New IxleZa.Project.ctlProjectUsers()
        Me.SuspendLayout()
        '
        'CtlProjectResources1
        '
        Me.CtlProjectResources1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectResources1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectResources1.Name = "CtlProjectResources1"
        Me.CtlProjectResources1.Size = New System.Drawing.Size(816, 481)
        Me.CtlProjectResources1.TabIndex = 0
        '
        'frmProjectUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 481)
        Me.Controls.Add(Me.CtlProjectResources1)
        Me.Name = "frmProjectUsers"
        Me.Text = "Uživatelé"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlProjectResources1 As IxleZa.Project.ctlProjectUsers
End Class
