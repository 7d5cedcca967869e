<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectTemplates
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
        Me.CtlTemplates1 = New IxleZa.Project.ctlTemplates
        Me.SuspendLayout()
        '
        'CtlTemplates1
        '
        Me.CtlTemplates1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlTemplates1.Location = New System.Drawing.Point(0, 0)
        Me.CtlTemplates1.Name = "CtlTemplates1"
        Me.CtlTemplates1.Size = New System.Drawing.Size(765, 362)
        Me.CtlTemplates1.TabIndex = 0
        '
        'frmProjectTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 362)
        Me.Controls.Add(Me.CtlTemplates1)
        Me.Name = "frmProjectTemplates"
        Me.Text = "Šablony projektů"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlTemplates1 As IxleZa.Project.ctlTemplates
End Class
