<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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
        Me.SctlUzivatele1 = New Core.Uzivatele.Setting.ActiveXControls.sctlUzivatele
        Me.SuspendLayout()
        '
        'SctlUzivatele1
        '
        Me.SctlUzivatele1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SctlUzivatele1.Location = New System.Drawing.Point(0, 0)
        Me.SctlUzivatele1.Name = "SctlUzivatele1"
        Me.SctlUzivatele1.Size = New System.Drawing.Size(705, 333)
        Me.SctlUzivatele1.TabIndex = 0
        Me.SctlUzivatele1.ViewCustomToolsPanel = True
        '
        'frmUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 333)
        Me.Controls.Add(Me.SctlUzivatele1)
        Me.Name = "frmUsers"
        Me.Text = "Uživatelé"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SctlUzivatele1 As Core.Uzivatele.Setting.ActiveXControls.sctlUzivatele
End Class
