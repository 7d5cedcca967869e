<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectTaksManager
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlProjectTaskManager1 = New IxleZa.Project.ctlProjectTaskManager()
        Me.SuspendLayout()
        '
        'CtlProjectTaskManager1
        '
        Me.CtlProjectTaskManager1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlProjectTaskManager1.Location = New System.Drawing.Point(0, 0)
        Me.CtlProjectTaskManager1.Name = "CtlProjectTaskManager1"
        Me.CtlProjectTaskManager1.Size = New System.Drawing.Size(753, 480)
        Me.CtlProjectTaskManager1.TabIndex = 0
        '
        'frmProjectTaksManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 480)
        Me.Controls.Add(Me.CtlProjectTaskManager1)
        Me.Name = "frmProjectTaksManager"
        Me.Text = "Project task manager"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlProjectTaskManager1 As IxleZa.Project.ctlProjectTaskManager
End Class
