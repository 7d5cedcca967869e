''' <summary>
''' Used by its caller (Printing.Print.NahledTisk): the print preview window, a report viewer
''' filling the form; the caller sets the title and the viewer's report.
''' </summary>
Public Class Tisk_Nahled
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.ClientSize = New System.Drawing.Size(900, 700)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Name = "Tisk_Nahled"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Náhled tisku"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
    End Sub
End Class
