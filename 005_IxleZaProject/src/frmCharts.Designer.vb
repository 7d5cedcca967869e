<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCharts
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
        Me.CtlChart1 = New IxleZa.Project.ctlChart()
        Me.SuspendLayout()
        '
        'CtlChart1
        '
        Me.CtlChart1.Caption = "Název zobrazení"
        Me.CtlChart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlChart1.Location = New System.Drawing.Point(0, 0)
        Me.CtlChart1.Name = "CtlChart1"
        Me.CtlChart1.Padding = New System.Windows.Forms.Padding(10)
        Me.CtlChart1.Size = New System.Drawing.Size(704, 505)
        Me.CtlChart1.TabIndex = 0
        '
        'frmCharts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 505)
        Me.Controls.Add(Me.CtlChart1)
        Me.Name = "frmCharts"
        Me.Text = "frmCharts"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlChart1 As IxleZa.Project.ctlChart
End Class
